' Maps one entity onto the OrdenProduccionEnsamble table through the SqlClientEntity base. Typed
' and string properties read and write the current row's columns by name. Stored procedures named
' after the table load, insert, update and delete rows. Filters and aggregates are built through
' the Where and Aggregate properties, which lazily create clause objects bound to this entity;
' each clause caches one parameter per column and registers new parameters with the entity's Query
' through a tear-off helper. The nested Parameters, ColumnNames and PropertyNames classes hold the
' SQL parameter shapes and name strings that every other part keys on, so a renamed or retyped
' column has to be changed in each of them together.
#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

Imports System.Data.SqlTypes
#End Region

''' <summary>
''' Declared MustInherit, so callers work through a derived class. Every column access below goes
''' through base helpers keyed by the ColumnNames strings, and those strings have to match the
''' table's column names exactly for reads, writes, filters and saves to reach the right column.
''' </summary>
Public MustInherit Class _OrdenProduccionEnsamble
	Inherits SqlClientEntity

	''' <summary>
	''' Runs before any load or save, so the base class already holds the table name when its first
	''' query or mapping is built.
	''' </summary>
	Public Sub New()
		' The same table name is used both as the query source and as the mapping name; keep the
		' two in step if the table is ever renamed.
		Me.QuerySource = "OrdenProduccionEnsamble"
		Me.MappingName = "OrdenProduccionEnsamble"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions for the owning entity. Each column property here returns one
    ''' WhereParameter, the same one on every read until WhereClauseReset. Setting its value or
    ''' operator twice therefore edits a single condition rather than adding a second one. When a
    ''' column needs two conditions, such as a lower and an upper bound, take the second from
    ''' TearOff.
    ''' </summary>
    Public Class WhereClause

		''' <summary>
		''' The entity is stored only so that conditions can be registered with its Query; the
		''' clause keeps no query state of its own beyond the cached parameters.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created on first use and then kept for the clause's life. It holds no per-column state,
		''' so one shared instance serves every property and every reset.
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
		''' Unlike the cached properties of WhereClause, each property here builds a fresh
		''' WhereParameter on every read and registers it with the query at once. Reading Fecha
		''' twice therefore adds two independent conditions on that column, which is how a range
		''' such as "Fecha after one date and before another" is expressed.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' The condition pairs the column name with a freshly built SqlParameter from
			''' Parameters, so its SQL type and size, Int for this column, come from that single
			''' definition.
			''' </summary>
			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
					' Registration happens inside the getter. Simply reading the property adds the
					' condition to the query, even if the caller never sets a value on it
					' afterwards.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cliente() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cliente, Parameters.Cliente)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Fecha conditions carry a DateTime parameter, so the value set on the returned
			''' condition is sent as a date rather than as text.
			''' </summary>
			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Unidades, UnidadesDespachadas and UnidadesFaltantes all use Decimal parameters
			''' declared with size 0.
			''' </summary>
			Public ReadOnly Property Unidades() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Unidades, Parameters.Unidades)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NumeroOrden() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NumeroOrden, Parameters.NumeroOrden)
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

			Public ReadOnly Property Mrp() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Mrp, Parameters.Mrp)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property UnidadesDespachadas() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.UnidadesDespachadas, Parameters.UnidadesDespachadas)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Each read of this property adds another condition to the query. Read it once, keep
			''' the returned object and set its value, rather than reading it again.
			''' </summary>
			Public ReadOnly Property UnidadesFaltantes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.UnidadesFaltantes, Parameters.UnidadesFaltantes)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property LoteCable() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.LoteCable, Parameters.LoteCable)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' LoteCable, LotePolicarbonato and LoteLaton use DateTime parameters, the same as
			''' Fecha.
			''' </summary>
			Public ReadOnly Property LotePolicarbonato() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.LotePolicarbonato, Parameters.LotePolicarbonato)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property LoteLaton() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.LoteLaton, Parameters.LoteLaton)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Descripcion is one of the long-text columns, declared VarChar(4000) in Parameters.
			''' </summary>
			Public ReadOnly Property Descripcion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Elemento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Elemento, Parameters.Elemento)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Caracteristica() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Caracteristica, Parameters.Caracteristica)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VerificarEncaje() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VerificarEncaje, Parameters.VerificarEncaje)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VerificarLargo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VerificarLargo, Parameters.VerificarLargo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VerificarColor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VerificarColor, Parameters.VerificarColor)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VerificarFijacion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VerificarFijacion, Parameters.VerificarFijacion)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Observaciones() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Observaciones, Parameters.Observaciones)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Unlike Fecha, this column's parameter is VarChar(20). A condition on it is therefore
			''' sent as text, and any comparison works on that text rather than on a date value.
			''' </summary>
			Public ReadOnly Property FechaEntrega() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FechaEntrega, Parameters.FechaEntrega)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Reviso() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Reviso, Parameters.Reviso)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Aprobo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Aprobo, Parameters.Aprobo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Despachado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Despachado, Parameters.Despachado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference used to reach the owning clause's private _entity. The nested class
			''' can read that private field because VB lets a nested type access the private members
			''' of the type that encloses it.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' Takes one condition from TearOff on the first read and caches it. Later reads return the
		''' cached object without adding anything new to the query.
		''' </summary>
		Public ReadOnly Property Consecutivo() As WhereParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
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

		''' <summary>
		''' Only one Fecha condition can be reached this way. Reading it again returns the same
		''' object, so a second bound has to come from TearOff.Fecha.
		''' </summary>
		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Unidades() As WhereParameter 
			Get
				If _Unidades_W Is Nothing Then
					_Unidades_W = TearOff.Unidades
				End If
				Return _Unidades_W
			End Get
		End Property

		Public ReadOnly Property NumeroOrden() As WhereParameter 
			Get
				If _NumeroOrden_W Is Nothing Then
					_NumeroOrden_W = TearOff.NumeroOrden
				End If
				Return _NumeroOrden_W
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

		''' <summary>
		''' The first read registers the condition; every read after that is free and does not
		''' change the query.
		''' </summary>
		Public ReadOnly Property Mrp() As WhereParameter 
			Get
				If _Mrp_W Is Nothing Then
					_Mrp_W = TearOff.Mrp
				End If
				Return _Mrp_W
			End Get
		End Property

		Public ReadOnly Property UnidadesDespachadas() As WhereParameter 
			Get
				If _UnidadesDespachadas_W Is Nothing Then
					_UnidadesDespachadas_W = TearOff.UnidadesDespachadas
				End If
				Return _UnidadesDespachadas_W
			End Get
		End Property

		Public ReadOnly Property UnidadesFaltantes() As WhereParameter 
			Get
				If _UnidadesFaltantes_W Is Nothing Then
					_UnidadesFaltantes_W = TearOff.UnidadesFaltantes
				End If
				Return _UnidadesFaltantes_W
			End Get
		End Property

		Public ReadOnly Property LoteCable() As WhereParameter 
			Get
				If _LoteCable_W Is Nothing Then
					_LoteCable_W = TearOff.LoteCable
				End If
				Return _LoteCable_W
			End Get
		End Property

		Public ReadOnly Property LotePolicarbonato() As WhereParameter 
			Get
				If _LotePolicarbonato_W Is Nothing Then
					_LotePolicarbonato_W = TearOff.LotePolicarbonato
				End If
				Return _LotePolicarbonato_W
			End Get
		End Property

		Public ReadOnly Property LoteLaton() As WhereParameter 
			Get
				If _LoteLaton_W Is Nothing Then
					_LoteLaton_W = TearOff.LoteLaton
				End If
				Return _LoteLaton_W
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

		Public ReadOnly Property Elemento() As WhereParameter 
			Get
				If _Elemento_W Is Nothing Then
					_Elemento_W = TearOff.Elemento
				End If
				Return _Elemento_W
			End Get
		End Property

		Public ReadOnly Property Caracteristica() As WhereParameter 
			Get
				If _Caracteristica_W Is Nothing Then
					_Caracteristica_W = TearOff.Caracteristica
				End If
				Return _Caracteristica_W
			End Get
		End Property

		Public ReadOnly Property VerificarEncaje() As WhereParameter 
			Get
				If _VerificarEncaje_W Is Nothing Then
					_VerificarEncaje_W = TearOff.VerificarEncaje
				End If
				Return _VerificarEncaje_W
			End Get
		End Property

		Public ReadOnly Property VerificarLargo() As WhereParameter 
			Get
				If _VerificarLargo_W Is Nothing Then
					_VerificarLargo_W = TearOff.VerificarLargo
				End If
				Return _VerificarLargo_W
			End Get
		End Property

		Public ReadOnly Property VerificarColor() As WhereParameter 
			Get
				If _VerificarColor_W Is Nothing Then
					_VerificarColor_W = TearOff.VerificarColor
				End If
				Return _VerificarColor_W
			End Get
		End Property

		Public ReadOnly Property VerificarFijacion() As WhereParameter 
			Get
				If _VerificarFijacion_W Is Nothing Then
					_VerificarFijacion_W = TearOff.VerificarFijacion
				End If
				Return _VerificarFijacion_W
			End Get
		End Property

		Public ReadOnly Property Observaciones() As WhereParameter 
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property

		''' <summary>
		''' FechaEntrega conditions use the VarChar(20) parameter, so they hold text rather than a
		''' date.
		''' </summary>
		Public ReadOnly Property FechaEntrega() As WhereParameter 
			Get
				If _FechaEntrega_W Is Nothing Then
					_FechaEntrega_W = TearOff.FechaEntrega
				End If
				Return _FechaEntrega_W
			End Get
		End Property

		Public ReadOnly Property Reviso() As WhereParameter 
			Get
				If _Reviso_W Is Nothing Then
					_Reviso_W = TearOff.Reviso
				End If
				Return _Reviso_W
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

		''' <summary>
		''' Despachado follows the same cache-once rule as every other column property above it.
		''' </summary>
		Public ReadOnly Property Despachado() As WhereParameter 
			Get
				If _Despachado_W Is Nothing Then
					_Despachado_W = TearOff.Despachado
				End If
				Return _Despachado_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. Nothing means that no condition has been taken for the column
		''' since the clause was created or since the last WhereClauseReset.
		''' </summary>
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Cliente_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Unidades_W As WhereParameter = Nothing
		Private _NumeroOrden_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Mrp_W As WhereParameter = Nothing
		Private _UnidadesDespachadas_W As WhereParameter = Nothing
		Private _UnidadesFaltantes_W As WhereParameter = Nothing
		Private _LoteCable_W As WhereParameter = Nothing
		Private _LotePolicarbonato_W As WhereParameter = Nothing
		Private _LoteLaton_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Elemento_W As WhereParameter = Nothing
		Private _Caracteristica_W As WhereParameter = Nothing
		Private _VerificarEncaje_W As WhereParameter = Nothing
		Private _VerificarLargo_W As WhereParameter = Nothing
		Private _VerificarColor_W As WhereParameter = Nothing
		Private _VerificarFijacion_W As WhereParameter = Nothing
		Private _Observaciones_W As WhereParameter = Nothing
		Private _FechaEntrega_W As WhereParameter = Nothing
		Private _Reviso_W As WhereParameter = Nothing
		Private _Aprobo_W As WhereParameter = Nothing
		Private _Despachado_W As WhereParameter = Nothing


		''' <summary>
		''' Clears every cached condition and then flushes the query's where list. Both halves are
		''' needed. Clearing only the caches would leave old conditions in the query that no
		''' property can reach any more. Flushing only the query would leave the properties handing
		''' out objects that are no longer part of it.
		''' </summary>
		Public Sub WhereClauseReset()

		_Consecutivo_W = Nothing
		_Cliente_W = Nothing
		_Fecha_W = Nothing
		_Unidades_W = Nothing
		_NumeroOrden_W = Nothing
		_Referencia_W = Nothing
		_Mrp_W = Nothing
		_UnidadesDespachadas_W = Nothing
		_UnidadesFaltantes_W = Nothing
		_LoteCable_W = Nothing
		_LotePolicarbonato_W = Nothing
		_LoteLaton_W = Nothing
		_Descripcion_W = Nothing
		_Elemento_W = Nothing
		_Caracteristica_W = Nothing
		_VerificarEncaje_W = Nothing
		_VerificarLargo_W = Nothing
		_VerificarColor_W = Nothing
		_VerificarFijacion_W = Nothing
		_Observaciones_W = Nothing
		_FechaEntrega_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
		_Despachado_W = Nothing
				' The flush also removes conditions that were added through TearOff, which the
				' cache fields never held.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives every condition. It is set once in the constructor and
		''' never replaced.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' Lazily filled by the TearOff property and never reset, because the helper keeps no
		''' per-column state.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
    End Class	

	''' <summary>
	''' The clause is created on first access and bound to Me. FlushData sets the backing field to
	''' Nothing, so the first read after a flush gets a new clause with empty caches.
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
	''' Stays Nothing until Where is read. It is cleared only by FlushData.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
	''' <summary>
	''' Mirrors WhereClause for aggregates. The cached properties return one AggregateParameter per
	''' column, TearOff adds a new one on every read, and AggregateClauseReset clears both the
	''' caches and the query's aggregate list.
	''' </summary>
	Public Class AggregateClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Built once and kept for the life of the clause, exactly like the where-side helper.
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
		''' Each read builds and registers a new AggregateParameter. Reading Unidades twice
		''' therefore gives two aggregate entries on that column, for instance one for a sum and one
		''' for a count.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			''' <summary>
			''' The local is named where although it holds an aggregate entry. The column name and
			''' the SqlParameter shape come from the same ColumnNames and Parameters entries that
			''' the filter side uses.
			''' </summary>
			Public ReadOnly Property Consecutivo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
					' Registered through AddAggregateParameter rather than the where list, so
					' aggregate entries and filter conditions are kept apart and flushed
					' separately.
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

			Public ReadOnly Property Fecha() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Numeric columns such as Unidades carry Decimal parameters, the type any arithmetic
			''' aggregate on them works with.
			''' </summary>
			Public ReadOnly Property Unidades() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Unidades, Parameters.Unidades)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NumeroOrden() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NumeroOrden, Parameters.NumeroOrden)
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

			Public ReadOnly Property Mrp() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mrp, Parameters.Mrp)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property UnidadesDespachadas() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UnidadesDespachadas, Parameters.UnidadesDespachadas)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property UnidadesFaltantes() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UnidadesFaltantes, Parameters.UnidadesFaltantes)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property LoteCable() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.LoteCable, Parameters.LoteCable)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property LotePolicarbonato() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.LotePolicarbonato, Parameters.LotePolicarbonato)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property LoteLaton() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.LoteLaton, Parameters.LoteLaton)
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

			Public ReadOnly Property Elemento() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Elemento, Parameters.Elemento)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Caracteristica() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Caracteristica, Parameters.Caracteristica)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VerificarEncaje() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VerificarEncaje, Parameters.VerificarEncaje)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VerificarLargo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VerificarLargo, Parameters.VerificarLargo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VerificarColor() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VerificarColor, Parameters.VerificarColor)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VerificarFijacion() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VerificarFijacion, Parameters.VerificarFijacion)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Observaciones() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Observaciones, Parameters.Observaciones)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FechaEntrega() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FechaEntrega, Parameters.FechaEntrega)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Reviso() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Reviso, Parameters.Reviso)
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

			Public ReadOnly Property Despachado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Despachado, Parameters.Despachado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
		#End Region	
		
		''' <summary>
		''' Takes one aggregate entry from TearOff on the first read and returns that same entry on
		''' later reads, without registering it again.
		''' </summary>
		Public ReadOnly Property Consecutivo() As AggregateParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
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

		Public ReadOnly Property Fecha() As AggregateParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		''' <summary>
		''' A second aggregate on Unidades, for example a maximum next to a sum, has to come from
		''' TearOff.Unidades, because this property always returns the same entry.
		''' </summary>
		Public ReadOnly Property Unidades() As AggregateParameter 
			Get
				If _Unidades_W Is Nothing Then
					_Unidades_W = TearOff.Unidades
				End If
				Return _Unidades_W
			End Get
		End Property

		Public ReadOnly Property NumeroOrden() As AggregateParameter 
			Get
				If _NumeroOrden_W Is Nothing Then
					_NumeroOrden_W = TearOff.NumeroOrden
				End If
				Return _NumeroOrden_W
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

		Public ReadOnly Property Mrp() As AggregateParameter 
			Get
				If _Mrp_W Is Nothing Then
					_Mrp_W = TearOff.Mrp
				End If
				Return _Mrp_W
			End Get
		End Property

		Public ReadOnly Property UnidadesDespachadas() As AggregateParameter 
			Get
				If _UnidadesDespachadas_W Is Nothing Then
					_UnidadesDespachadas_W = TearOff.UnidadesDespachadas
				End If
				Return _UnidadesDespachadas_W
			End Get
		End Property

		Public ReadOnly Property UnidadesFaltantes() As AggregateParameter 
			Get
				If _UnidadesFaltantes_W Is Nothing Then
					_UnidadesFaltantes_W = TearOff.UnidadesFaltantes
				End If
				Return _UnidadesFaltantes_W
			End Get
		End Property

		Public ReadOnly Property LoteCable() As AggregateParameter 
			Get
				If _LoteCable_W Is Nothing Then
					_LoteCable_W = TearOff.LoteCable
				End If
				Return _LoteCable_W
			End Get
		End Property

		Public ReadOnly Property LotePolicarbonato() As AggregateParameter 
			Get
				If _LotePolicarbonato_W Is Nothing Then
					_LotePolicarbonato_W = TearOff.LotePolicarbonato
				End If
				Return _LotePolicarbonato_W
			End Get
		End Property

		Public ReadOnly Property LoteLaton() As AggregateParameter 
			Get
				If _LoteLaton_W Is Nothing Then
					_LoteLaton_W = TearOff.LoteLaton
				End If
				Return _LoteLaton_W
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

		Public ReadOnly Property Elemento() As AggregateParameter 
			Get
				If _Elemento_W Is Nothing Then
					_Elemento_W = TearOff.Elemento
				End If
				Return _Elemento_W
			End Get
		End Property

		Public ReadOnly Property Caracteristica() As AggregateParameter 
			Get
				If _Caracteristica_W Is Nothing Then
					_Caracteristica_W = TearOff.Caracteristica
				End If
				Return _Caracteristica_W
			End Get
		End Property

		Public ReadOnly Property VerificarEncaje() As AggregateParameter 
			Get
				If _VerificarEncaje_W Is Nothing Then
					_VerificarEncaje_W = TearOff.VerificarEncaje
				End If
				Return _VerificarEncaje_W
			End Get
		End Property

		Public ReadOnly Property VerificarLargo() As AggregateParameter 
			Get
				If _VerificarLargo_W Is Nothing Then
					_VerificarLargo_W = TearOff.VerificarLargo
				End If
				Return _VerificarLargo_W
			End Get
		End Property

		Public ReadOnly Property VerificarColor() As AggregateParameter 
			Get
				If _VerificarColor_W Is Nothing Then
					_VerificarColor_W = TearOff.VerificarColor
				End If
				Return _VerificarColor_W
			End Get
		End Property

		Public ReadOnly Property VerificarFijacion() As AggregateParameter 
			Get
				If _VerificarFijacion_W Is Nothing Then
					_VerificarFijacion_W = TearOff.VerificarFijacion
				End If
				Return _VerificarFijacion_W
			End Get
		End Property

		Public ReadOnly Property Observaciones() As AggregateParameter 
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property

		Public ReadOnly Property FechaEntrega() As AggregateParameter 
			Get
				If _FechaEntrega_W Is Nothing Then
					_FechaEntrega_W = TearOff.FechaEntrega
				End If
				Return _FechaEntrega_W
			End Get
		End Property

		Public ReadOnly Property Reviso() As AggregateParameter 
			Get
				If _Reviso_W Is Nothing Then
					_Reviso_W = TearOff.Reviso
				End If
				Return _Reviso_W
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

		Public ReadOnly Property Despachado() As AggregateParameter 
			Get
				If _Despachado_W Is Nothing Then
					_Despachado_W = TearOff.Despachado
				End If
				Return _Despachado_W
			End Get
		End Property

		''' <summary>
		''' These fields share their names with the where-side caches but are typed
		''' AggregateParameter and belong to a separate class. Resetting one clause therefore never
		''' touches the other.
		''' </summary>
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Cliente_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Unidades_W As AggregateParameter = Nothing
		Private _NumeroOrden_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Mrp_W As AggregateParameter = Nothing
		Private _UnidadesDespachadas_W As AggregateParameter = Nothing
		Private _UnidadesFaltantes_W As AggregateParameter = Nothing
		Private _LoteCable_W As AggregateParameter = Nothing
		Private _LotePolicarbonato_W As AggregateParameter = Nothing
		Private _LoteLaton_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Elemento_W As AggregateParameter = Nothing
		Private _Caracteristica_W As AggregateParameter = Nothing
		Private _VerificarEncaje_W As AggregateParameter = Nothing
		Private _VerificarLargo_W As AggregateParameter = Nothing
		Private _VerificarColor_W As AggregateParameter = Nothing
		Private _VerificarFijacion_W As AggregateParameter = Nothing
		Private _Observaciones_W As AggregateParameter = Nothing
		Private _FechaEntrega_W As AggregateParameter = Nothing
		Private _Reviso_W As AggregateParameter = Nothing
		Private _Aprobo_W As AggregateParameter = Nothing
		Private _Despachado_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached aggregate entries and flushes the query's aggregate list, so the next
		''' property read registers a fresh entry. Filter conditions are left untouched.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Consecutivo_W = Nothing
		_Cliente_W = Nothing
		_Fecha_W = Nothing
		_Unidades_W = Nothing
		_NumeroOrden_W = Nothing
		_Referencia_W = Nothing
		_Mrp_W = Nothing
		_UnidadesDespachadas_W = Nothing
		_UnidadesFaltantes_W = Nothing
		_LoteCable_W = Nothing
		_LotePolicarbonato_W = Nothing
		_LoteLaton_W = Nothing
		_Descripcion_W = Nothing
		_Elemento_W = Nothing
		_Caracteristica_W = Nothing
		_VerificarEncaje_W = Nothing
		_VerificarLargo_W = Nothing
		_VerificarColor_W = Nothing
		_VerificarFijacion_W = Nothing
		_Observaciones_W = Nothing
		_FechaEntrega_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
		_Despachado_W = Nothing
				' The flush also drops entries that were added through TearOff.
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives the aggregate entries. It is set once in the
		''' constructor.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
	End Class	

	''' <summary>
	''' Created lazily and bound to Me, the same way as Where. FlushData resets the backing field as
	''' well.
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
	''' Passes straight to the base class. No column is given a value here, so a new row's columns
	''' start as whatever the base assigns.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
		
	End Sub
	
	''' <summary>
	''' Drops both clause objects before the base flush. Their cached parameters belong to the query
	''' state being discarded, and keeping them would hand those objects back to callers after the
	''' flush.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Runs the load-all procedure with no arguments. The Boolean result comes straight from
	''' LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' Nothing, rather than an empty dictionary, is what this method passes when the procedure
		' takes no arguments.
		Dim parameters As ListDictionary = Nothing		
	
	    ' The schema prefix is placed inside the square brackets, directly ahead of the procedure
	    ' name.
	    Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_OrdenProduccionEnsambleLoadAll]", parameters)
		
	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The dictionary key is a fresh SqlParameter that carries the name, the Int type and the
		' size; the entry's value is the integer to match. For example, calling
		' LoadByPrimaryKey(42) binds 42 to @Consecutivo.
		parameters.Add(_OrdenProduccionEnsamble.Parameters.Consecutivo, Consecutivo)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_OrdenProduccionEnsambleLoadByPrimaryKey]", parameters)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Declared Protected, so only this class and derived classes build these parameters. Every
	''' property returns a new SqlParameter on each read. That matters because an SqlParameter can
	''' belong to only one parameter collection at a time, so one shared instance used by the
	''' insert, update and delete commands would fail on its second add.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				' Size 0 is used for the fixed-size types Int, DateTime and Decimal. The size only
				' carries meaning for the VarChar parameters.
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cliente As SqlParameter
			Get
				' The declared size of Cliente is 20 characters. Neither the typed property nor
				' the s_ property checks length before a value reaches this parameter.
				Return New SqlParameter("@Cliente", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Unidades As SqlParameter
			Get
				' Created with only a type and a size; no Precision or Scale is set on this
				' parameter.
				Return New SqlParameter("@Unidades", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property NumeroOrden As SqlParameter
			Get
				Return New SqlParameter("@NumeroOrden", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Mrp As SqlParameter
			Get
				' 4000 is the size given to the long free-text columns: Mrp, Descripcion,
				' Elemento, Caracteristica and Observaciones.
				Return New SqlParameter("@Mrp", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property UnidadesDespachadas As SqlParameter
			Get
				Return New SqlParameter("@UnidadesDespachadas", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property UnidadesFaltantes As SqlParameter
			Get
				Return New SqlParameter("@UnidadesFaltantes", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property LoteCable As SqlParameter
			Get
				' The three Lote columns are DateTime, not text. Their typed properties therefore
				' expose DateTime values, and their s_ forms go through the date conversion
				' helpers.
				Return New SqlParameter("@LoteCable", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property LotePolicarbonato As SqlParameter
			Get
				Return New SqlParameter("@LotePolicarbonato", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property LoteLaton As SqlParameter
			Get
				Return New SqlParameter("@LoteLaton", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property Elemento As SqlParameter
			Get
				Return New SqlParameter("@Elemento", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property Caracteristica As SqlParameter
			Get
				Return New SqlParameter("@Caracteristica", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property VerificarEncaje As SqlParameter
			Get
				' The four Verificar columns, and also Reviso, Aprobo and Despachado, are
				' VarChar(20). Nothing in this class limits which strings they may hold.
				Return New SqlParameter("@VerificarEncaje", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property VerificarLargo As SqlParameter
			Get
				Return New SqlParameter("@VerificarLargo", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property VerificarColor As SqlParameter
			Get
				Return New SqlParameter("@VerificarColor", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property VerificarFijacion As SqlParameter
			Get
				Return New SqlParameter("@VerificarFijacion", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Observaciones As SqlParameter
			Get
				Return New SqlParameter("@Observaciones", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property FechaEntrega As SqlParameter
			Get
				' Unlike Fecha, FechaEntrega is declared VarChar(20). This matches its String
				' property and the string helpers used by s_FechaEntrega, so it is always sent as
				' text.
				Return New SqlParameter("@FechaEntrega", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Reviso As SqlParameter
			Get
				Return New SqlParameter("@Reviso", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Aprobo As SqlParameter
			Get
				Return New SqlParameter("@Aprobo", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Despachado As SqlParameter
			Get
				Return New SqlParameter("@Despachado", SqlDbType.VarChar, 20)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names. Each string is the key that the base helpers, the where and aggregate
	''' parameters and every SourceColumn mapping use to find the column.
	''' </summary>
	Public class ColumnNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Cliente As String = "Cliente"
		Public Const Fecha As String = "Fecha"
		Public Const Unidades As String = "Unidades"
		Public Const NumeroOrden As String = "NumeroOrden"
		Public Const Referencia As String = "Referencia"
		Public Const Mrp As String = "Mrp"
		Public Const UnidadesDespachadas As String = "UnidadesDespachadas"
		Public Const UnidadesFaltantes As String = "UnidadesFaltantes"
		Public Const LoteCable As String = "LoteCable"
		Public Const LotePolicarbonato As String = "LotePolicarbonato"
		Public Const LoteLaton As String = "LoteLaton"
		Public Const Descripcion As String = "Descripcion"
		Public Const Elemento As String = "Elemento"
		Public Const Caracteristica As String = "Caracteristica"
		Public Const VerificarEncaje As String = "VerificarEncaje"
		Public Const VerificarLargo As String = "VerificarLargo"
		Public Const VerificarColor As String = "VerificarColor"
		Public Const VerificarFijacion As String = "VerificarFijacion"
		Public Const Observaciones As String = "Observaciones"
		Public Const FechaEntrega As String = "FechaEntrega"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		Public Const Despachado As String = "Despachado"

		''' <summary>
		''' Looks up a property name through a shared Hashtable that is built on the first call.
		''' Every column here has the same name as its property, so the map returns its input, for
		''' example "Mrp" gives "Mrp". A name that is not in the table, or that differs in case,
		''' gives Nothing, because the Hashtable compares keys with its default case-sensitive
		''' equality.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				' Filled once and then kept for as long as the type is loaded. Because the field
				' is Shared, every instance reads the same table.
				ht = new Hashtable
								
				' The keys are the column constants above and the values come from PropertyNames.
				' A new column needs an entry here as well as in that class.
				ht(Consecutivo) = _OrdenProduccionEnsamble.PropertyNames.Consecutivo
				ht(Cliente) = _OrdenProduccionEnsamble.PropertyNames.Cliente
				ht(Fecha) = _OrdenProduccionEnsamble.PropertyNames.Fecha
				ht(Unidades) = _OrdenProduccionEnsamble.PropertyNames.Unidades
				ht(NumeroOrden) = _OrdenProduccionEnsamble.PropertyNames.NumeroOrden
				ht(Referencia) = _OrdenProduccionEnsamble.PropertyNames.Referencia
				ht(Mrp) = _OrdenProduccionEnsamble.PropertyNames.Mrp
				ht(UnidadesDespachadas) = _OrdenProduccionEnsamble.PropertyNames.UnidadesDespachadas
				ht(UnidadesFaltantes) = _OrdenProduccionEnsamble.PropertyNames.UnidadesFaltantes
				ht(LoteCable) = _OrdenProduccionEnsamble.PropertyNames.LoteCable
				ht(LotePolicarbonato) = _OrdenProduccionEnsamble.PropertyNames.LotePolicarbonato
				ht(LoteLaton) = _OrdenProduccionEnsamble.PropertyNames.LoteLaton
				ht(Descripcion) = _OrdenProduccionEnsamble.PropertyNames.Descripcion
				ht(Elemento) = _OrdenProduccionEnsamble.PropertyNames.Elemento
				ht(Caracteristica) = _OrdenProduccionEnsamble.PropertyNames.Caracteristica
				ht(VerificarEncaje) = _OrdenProduccionEnsamble.PropertyNames.VerificarEncaje
				ht(VerificarLargo) = _OrdenProduccionEnsamble.PropertyNames.VerificarLargo
				ht(VerificarColor) = _OrdenProduccionEnsamble.PropertyNames.VerificarColor
				ht(VerificarFijacion) = _OrdenProduccionEnsamble.PropertyNames.VerificarFijacion
				ht(Observaciones) = _OrdenProduccionEnsamble.PropertyNames.Observaciones
				ht(FechaEntrega) = _OrdenProduccionEnsamble.PropertyNames.FechaEntrega
				ht(Reviso) = _OrdenProduccionEnsamble.PropertyNames.Reviso
				ht(Aprobo) = _OrdenProduccionEnsamble.PropertyNames.Aprobo
				ht(Despachado) = _OrdenProduccionEnsamble.PropertyNames.Despachado

			End If
			
			' Indexing a Hashtable with a missing key returns Nothing, and CType passes that
			' Nothing through, so an unknown column gives Nothing rather than an exception.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Stays Nothing until the first call to ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Public property names, which here are all equal to the column names. ToColumnName is the
	''' inverse of ColumnNames.ToPropertyName.
	''' </summary>
	Public class PropertyNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Cliente As String = "Cliente"
		Public Const Fecha As String = "Fecha"
		Public Const Unidades As String = "Unidades"
		Public Const NumeroOrden As String = "NumeroOrden"
		Public Const Referencia As String = "Referencia"
		Public Const Mrp As String = "Mrp"
		Public Const UnidadesDespachadas As String = "UnidadesDespachadas"
		Public Const UnidadesFaltantes As String = "UnidadesFaltantes"
		Public Const LoteCable As String = "LoteCable"
		Public Const LotePolicarbonato As String = "LotePolicarbonato"
		Public Const LoteLaton As String = "LoteLaton"
		Public Const Descripcion As String = "Descripcion"
		Public Const Elemento As String = "Elemento"
		Public Const Caracteristica As String = "Caracteristica"
		Public Const VerificarEncaje As String = "VerificarEncaje"
		Public Const VerificarLargo As String = "VerificarLargo"
		Public Const VerificarColor As String = "VerificarColor"
		Public Const VerificarFijacion As String = "VerificarFijacion"
		Public Const Observaciones As String = "Observaciones"
		Public Const FechaEntrega As String = "FechaEntrega"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		Public Const Despachado As String = "Despachado"

		''' <summary>
		''' Builds its own shared Hashtable on the first call, separate from the one in ColumnNames.
		''' The two maps are filled independently, so both have to be edited together when a column
		''' is added or renamed.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
								
				ht(Consecutivo) = _OrdenProduccionEnsamble.ColumnNames.Consecutivo
				ht(Cliente) = _OrdenProduccionEnsamble.ColumnNames.Cliente
				ht(Fecha) = _OrdenProduccionEnsamble.ColumnNames.Fecha
				ht(Unidades) = _OrdenProduccionEnsamble.ColumnNames.Unidades
				ht(NumeroOrden) = _OrdenProduccionEnsamble.ColumnNames.NumeroOrden
				ht(Referencia) = _OrdenProduccionEnsamble.ColumnNames.Referencia
				ht(Mrp) = _OrdenProduccionEnsamble.ColumnNames.Mrp
				ht(UnidadesDespachadas) = _OrdenProduccionEnsamble.ColumnNames.UnidadesDespachadas
				ht(UnidadesFaltantes) = _OrdenProduccionEnsamble.ColumnNames.UnidadesFaltantes
				ht(LoteCable) = _OrdenProduccionEnsamble.ColumnNames.LoteCable
				ht(LotePolicarbonato) = _OrdenProduccionEnsamble.ColumnNames.LotePolicarbonato
				ht(LoteLaton) = _OrdenProduccionEnsamble.ColumnNames.LoteLaton
				ht(Descripcion) = _OrdenProduccionEnsamble.ColumnNames.Descripcion
				ht(Elemento) = _OrdenProduccionEnsamble.ColumnNames.Elemento
				ht(Caracteristica) = _OrdenProduccionEnsamble.ColumnNames.Caracteristica
				ht(VerificarEncaje) = _OrdenProduccionEnsamble.ColumnNames.VerificarEncaje
				ht(VerificarLargo) = _OrdenProduccionEnsamble.ColumnNames.VerificarLargo
				ht(VerificarColor) = _OrdenProduccionEnsamble.ColumnNames.VerificarColor
				ht(VerificarFijacion) = _OrdenProduccionEnsamble.ColumnNames.VerificarFijacion
				ht(Observaciones) = _OrdenProduccionEnsamble.ColumnNames.Observaciones
				ht(FechaEntrega) = _OrdenProduccionEnsamble.ColumnNames.FechaEntrega
				ht(Reviso) = _OrdenProduccionEnsamble.ColumnNames.Reviso
				ht(Aprobo) = _OrdenProduccionEnsamble.ColumnNames.Aprobo
				ht(Despachado) = _OrdenProduccionEnsamble.ColumnNames.Despachado

			End If
			
			' An unknown or wrongly cased property name returns Nothing, just as in
			' ToPropertyName.
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Separate from the Hashtable in ColumnNames, although both live under the same field
		''' name.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, each one the typed property name with an "s_" prefix; for
	''' example, Unidades maps to "s_Unidades". Code that binds by name uses these to reach the text
	''' form of a column.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Cliente As String = "s_Cliente"
		Public Const Fecha As String = "s_Fecha"
		Public Const Unidades As String = "s_Unidades"
		Public Const NumeroOrden As String = "s_NumeroOrden"
		Public Const Referencia As String = "s_Referencia"
		Public Const Mrp As String = "s_Mrp"
		Public Const UnidadesDespachadas As String = "s_UnidadesDespachadas"
		Public Const UnidadesFaltantes As String = "s_UnidadesFaltantes"
		Public Const LoteCable As String = "s_LoteCable"
		Public Const LotePolicarbonato As String = "s_LotePolicarbonato"
		Public Const LoteLaton As String = "s_LoteLaton"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Elemento As String = "s_Elemento"
		Public Const Caracteristica As String = "s_Caracteristica"
		Public Const VerificarEncaje As String = "s_VerificarEncaje"
		Public Const VerificarLargo As String = "s_VerificarLargo"
		Public Const VerificarColor As String = "s_VerificarColor"
		Public Const VerificarFijacion As String = "s_VerificarFijacion"
		Public Const Observaciones As String = "s_Observaciones"
		Public Const FechaEntrega As String = "s_FechaEntrega"
		Public Const Reviso As String = "s_Reviso"
		Public Const Aprobo As String = "s_Aprobo"
		Public Const Despachado As String = "s_Despachado"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessors read and write the current row's column through base helpers keyed by
		''' column name. Check for null with IsColumnNull before reading, as the s_ properties do,
		''' since this getter has no null branch of its own.
		''' </summary>
		Public Overridable Property Consecutivo As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set(ByVal Value As Integer)
				' Consecutivo is an output parameter of the insert procedure, so a value written
				' here before an insert is not sent to it.
				MyBase.SetInteger(ColumnNames.Consecutivo, Value)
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

		''' <summary>
		''' Fecha is stored as a DateTime, unlike FechaEntrega, which is a String.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		''' <summary>
		''' The decimal columns are read and written only as given. This class computes none of them
		''' from another.
		''' </summary>
		Public Overridable Property Unidades As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Unidades)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Unidades, Value)
			End Set
		End Property

		Public Overridable Property NumeroOrden As String
			Get
				Return MyBase.GetString(ColumnNames.NumeroOrden)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NumeroOrden, Value)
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

		Public Overridable Property Mrp As String
			Get
				Return MyBase.GetString(ColumnNames.Mrp)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Mrp, Value)
			End Set
		End Property

		Public Overridable Property UnidadesDespachadas As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.UnidadesDespachadas)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.UnidadesDespachadas, Value)
			End Set
		End Property

		''' <summary>
		''' Writing UnidadesFaltantes changes only this column; Unidades and UnidadesDespachadas are
		''' left as they are.
		''' </summary>
		Public Overridable Property UnidadesFaltantes As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.UnidadesFaltantes)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.UnidadesFaltantes, Value)
			End Set
		End Property

		''' <summary>
		''' The Lote columns hold DateTime values, so a caller has to supply a date rather than a
		''' batch code.
		''' </summary>
		Public Overridable Property LoteCable As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.LoteCable)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.LoteCable, Value)
			End Set
		End Property

		Public Overridable Property LotePolicarbonato As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.LotePolicarbonato)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.LotePolicarbonato, Value)
			End Set
		End Property

		Public Overridable Property LoteLaton As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.LoteLaton)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.LoteLaton, Value)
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

		Public Overridable Property Elemento As String
			Get
				Return MyBase.GetString(ColumnNames.Elemento)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Elemento, Value)
			End Set
		End Property

		Public Overridable Property Caracteristica As String
			Get
				Return MyBase.GetString(ColumnNames.Caracteristica)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Caracteristica, Value)
			End Set
		End Property

		Public Overridable Property VerificarEncaje As String
			Get
				Return MyBase.GetString(ColumnNames.VerificarEncaje)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.VerificarEncaje, Value)
			End Set
		End Property

		Public Overridable Property VerificarLargo As String
			Get
				Return MyBase.GetString(ColumnNames.VerificarLargo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.VerificarLargo, Value)
			End Set
		End Property

		Public Overridable Property VerificarColor As String
			Get
				Return MyBase.GetString(ColumnNames.VerificarColor)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.VerificarColor, Value)
			End Set
		End Property

		Public Overridable Property VerificarFijacion As String
			Get
				Return MyBase.GetString(ColumnNames.VerificarFijacion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.VerificarFijacion, Value)
			End Set
		End Property

		Public Overridable Property Observaciones As String
			Get
				Return MyBase.GetString(ColumnNames.Observaciones)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Observaciones, Value)
			End Set
		End Property

		''' <summary>
		''' FechaEntrega is typed String to match its VarChar(20) column, so no date validation
		''' happens here.
		''' </summary>
		Public Overridable Property FechaEntrega As String
			Get
				Return MyBase.GetString(ColumnNames.FechaEntrega)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.FechaEntrega, Value)
			End Set
		End Property

		Public Overridable Property Reviso As String
			Get
				Return MyBase.GetString(ColumnNames.Reviso)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Reviso, Value)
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

		''' <summary>
		''' Despachado is the last of the typed accessors. Like every one of them, it is
		''' Overridable, which matters for the s_ setters below.
		''' </summary>
		Public Overridable Property Despachado As String
			Get
				Return MyBase.GetString(ColumnNames.Despachado)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Despachado, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' Text view of the column. A null column reads as String.Empty, and assigning
		''' String.Empty, or Nothing, because VB's = treats Nothing as an empty string, sets the
		''' column to null. Any other text is converted by the base helper, and the result is
		''' written through the typed property.
		''' </summary>
		Public Overridable Property s_Consecutivo As String
			Get
				' Checking for null first means the typed helper is never asked to read a null
				' column from this path.
				If Me.IsColumnNull(ColumnNames.Consecutivo) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
				End If
			End Get
			Set(ByVal Value As String)
				' Only the exact empty string counts as null here; a string holding only spaces
				' goes on to conversion.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else
					' The helper receives the column name and the text, and its return value is
					' what gets stored through Me.Consecutivo. A derived class that overrides
					' Consecutivo therefore also sees values that arrive through s_Consecutivo.
					Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Cliente As String
			Get
				If Me.IsColumnNull(ColumnNames.Cliente) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Cliente)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cliente)
				Else
					' For text columns the helper's result is stored through Me.Cliente, so an
					' override of Cliente still applies.
					Me.Cliente = MyBase.SetStringAsString(ColumnNames.Cliente, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' A null Fecha reads as "", and writing that "" back sets the column to null again rather
		''' than trying to parse it, so a read-then-write cycle keeps null unchanged.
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
					' Non-empty text goes through the date conversion helper before it is stored
					' through the typed Fecha property.
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The decimal column's text form goes through the decimal conversion helpers in both
		''' directions.
		''' </summary>
		Public Overridable Property s_Unidades As String
			Get
				If Me.IsColumnNull(ColumnNames.Unidades) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Unidades)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Unidades)
				Else
					' Whatever SetDecimalAsString returns is stored through Me.Unidades.
					Me.Unidades = MyBase.SetDecimalAsString(ColumnNames.Unidades, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NumeroOrden As String
			Get
				If Me.IsColumnNull(ColumnNames.NumeroOrden) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NumeroOrden)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NumeroOrden)
				Else
					Me.NumeroOrden = MyBase.SetStringAsString(ColumnNames.NumeroOrden, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Referencia)
				Else
					Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Mrp is long free text, so the string helpers are used on both the get and the set side.
		''' </summary>
		Public Overridable Property s_Mrp As String
			Get
				If Me.IsColumnNull(ColumnNames.Mrp) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Mrp)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Mrp)
				Else
					Me.Mrp = MyBase.SetStringAsString(ColumnNames.Mrp, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The same null-as-empty rule applies: an empty entry clears UnidadesDespachadas rather
		''' than storing zero.
		''' </summary>
		Public Overridable Property s_UnidadesDespachadas As String
			Get
				If Me.IsColumnNull(ColumnNames.UnidadesDespachadas) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.UnidadesDespachadas)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.UnidadesDespachadas)
				Else
					Me.UnidadesDespachadas = MyBase.SetDecimalAsString(ColumnNames.UnidadesDespachadas, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_UnidadesFaltantes As String
			Get
				If Me.IsColumnNull(ColumnNames.UnidadesFaltantes) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.UnidadesFaltantes)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.UnidadesFaltantes)
				Else
					Me.UnidadesFaltantes = MyBase.SetDecimalAsString(ColumnNames.UnidadesFaltantes, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' LoteCable goes through the date helpers, the same as Fecha, because its column is
		''' DateTime.
		''' </summary>
		Public Overridable Property s_LoteCable As String
			Get
				If Me.IsColumnNull(ColumnNames.LoteCable) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.LoteCable)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.LoteCable)
				Else
					Me.LoteCable = MyBase.SetDateTimeAsString(ColumnNames.LoteCable, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_LotePolicarbonato As String
			Get
				If Me.IsColumnNull(ColumnNames.LotePolicarbonato) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.LotePolicarbonato)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.LotePolicarbonato)
				Else
					Me.LotePolicarbonato = MyBase.SetDateTimeAsString(ColumnNames.LotePolicarbonato, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' LoteLaton is the last of the three date-typed Lote columns.
		''' </summary>
		Public Overridable Property s_LoteLaton As String
			Get
				If Me.IsColumnNull(ColumnNames.LoteLaton) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.LoteLaton)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.LoteLaton)
				Else
					Me.LoteLaton = MyBase.SetDateTimeAsString(ColumnNames.LoteLaton, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Descripcion)
				Else
					Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Elemento As String
			Get
				If Me.IsColumnNull(ColumnNames.Elemento) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Elemento)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Elemento)
				Else
					Me.Elemento = MyBase.SetStringAsString(ColumnNames.Elemento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Caracteristica As String
			Get
				If Me.IsColumnNull(ColumnNames.Caracteristica) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Caracteristica)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Caracteristica)
				Else
					Me.Caracteristica = MyBase.SetStringAsString(ColumnNames.Caracteristica, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Verificar values are plain text, so this setter has no conversion step beyond the string
		''' helper.
		''' </summary>
		Public Overridable Property s_VerificarEncaje As String
			Get
				If Me.IsColumnNull(ColumnNames.VerificarEncaje) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.VerificarEncaje)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VerificarEncaje)
				Else
					Me.VerificarEncaje = MyBase.SetStringAsString(ColumnNames.VerificarEncaje, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VerificarLargo As String
			Get
				If Me.IsColumnNull(ColumnNames.VerificarLargo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.VerificarLargo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VerificarLargo)
				Else
					Me.VerificarLargo = MyBase.SetStringAsString(ColumnNames.VerificarLargo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VerificarColor As String
			Get
				If Me.IsColumnNull(ColumnNames.VerificarColor) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.VerificarColor)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VerificarColor)
				Else
					Me.VerificarColor = MyBase.SetStringAsString(ColumnNames.VerificarColor, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VerificarFijacion As String
			Get
				If Me.IsColumnNull(ColumnNames.VerificarFijacion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.VerificarFijacion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VerificarFijacion)
				Else
					Me.VerificarFijacion = MyBase.SetStringAsString(ColumnNames.VerificarFijacion, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Observaciones As String
			Get
				If Me.IsColumnNull(ColumnNames.Observaciones) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Observaciones)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Observaciones)
				Else
					Me.Observaciones = MyBase.SetStringAsString(ColumnNames.Observaciones, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Uses the string helpers, not the date ones, because this column is declared as text; no
		''' date parsing happens when it is set.
		''' </summary>
		Public Overridable Property s_FechaEntrega As String
			Get
				If Me.IsColumnNull(ColumnNames.FechaEntrega) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.FechaEntrega)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FechaEntrega)
				Else
					Me.FechaEntrega = MyBase.SetStringAsString(ColumnNames.FechaEntrega, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Reviso As String
			Get
				If Me.IsColumnNull(ColumnNames.Reviso) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Reviso)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Reviso)
				Else
					Me.Reviso = MyBase.SetStringAsString(ColumnNames.Reviso, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Aprobo As String
			Get
				If Me.IsColumnNull(ColumnNames.Aprobo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Aprobo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Aprobo)
				Else
					Me.Aprobo = MyBase.SetStringAsString(ColumnNames.Aprobo, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The last of the string properties. An empty entry sets Despachado to null.
		''' </summary>
		Public Overridable Property s_Despachado As String
			Get
				If Me.IsColumnNull(ColumnNames.Despachado) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Despachado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Despachado)
				Else
					Me.Despachado = MyBase.SetStringAsString(ColumnNames.Despachado, Value)
				End If
			End Set
		End Property


	#End Region  	
	
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText =   "[" + Me.SchemaStoredProcedure + "proc_OrdenProduccionEnsambleInsert]"		
		
		' Insert and update share CreateParameters, so a column added there reaches both commands.
		CreateParameters(cmd)
		
		Dim p As SqlParameter 
		' The lookup by name works because CreateParameters has already added a parameter named
		' "@Consecutivo". The fresh instance built here is used only for its ParameterName.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		' As an output parameter it sends no value in. Its SourceColumn mapping lets ADO.NET copy
		' the returned value into the row's Consecutivo column after the insert.
		p.Direction = ParameterDirection.Output
		
		Return cmd
	
	End Function
	
	''' <summary>
	''' Sends every column, Consecutivo included, as input from the row's current version. The
	''' update procedure receives the whole row, not just the columns that changed.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText =   "[" + Me.SchemaStoredProcedure + "proc_OrdenProduccionEnsambleUpdate]"		
		
		CreateParameters(cmd)		
		
		Return cmd
	
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText =   "[" + Me.SchemaStoredProcedure + "proc_OrdenProduccionEnsambleDelete]"
		
		Dim p As SqlParameter
		' A fresh parameter is built here because CreateParameters is not used for delete.
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		' The key is read from the Current version of the row, the same version that the insert
		' and update parameters use.
		p.SourceVersion = DataRowVersion.Current

	
		Return cmd
	
	End Function
	
	''' <summary>
	''' Adds one input parameter per column, each one mapped to its column through SourceColumn and
	''' reading the Current row version, so insert and update send the row's latest values. For a
	''' stored procedure, SqlClient matches parameters by name, so the order of the adds need not
	''' follow the procedure's argument order, but every name has to be one the procedure declares.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Consecutivo has to stay among these adds, because GetInsertCommand looks it up by name
		' and changes its direction.
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cliente)
		p.SourceColumn = ColumnNames.Cliente
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Unidades)
		p.SourceColumn = ColumnNames.Unidades
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NumeroOrden)
		p.SourceColumn = ColumnNames.NumeroOrden
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mrp)
		p.SourceColumn = ColumnNames.Mrp
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UnidadesDespachadas)
		p.SourceColumn = ColumnNames.UnidadesDespachadas
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UnidadesFaltantes)
		p.SourceColumn = ColumnNames.UnidadesFaltantes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.LoteCable)
		p.SourceColumn = ColumnNames.LoteCable
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.LotePolicarbonato)
		p.SourceColumn = ColumnNames.LotePolicarbonato
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.LoteLaton)
		p.SourceColumn = ColumnNames.LoteLaton
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Elemento)
		p.SourceColumn = ColumnNames.Elemento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Caracteristica)
		p.SourceColumn = ColumnNames.Caracteristica
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VerificarEncaje)
		p.SourceColumn = ColumnNames.VerificarEncaje
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VerificarLargo)
		p.SourceColumn = ColumnNames.VerificarLargo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VerificarColor)
		p.SourceColumn = ColumnNames.VerificarColor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VerificarFijacion)
		p.SourceColumn = ColumnNames.VerificarFijacion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Observaciones)
		p.SourceColumn = ColumnNames.Observaciones
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FechaEntrega)
		p.SourceColumn = ColumnNames.FechaEntrega
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Reviso)
		p.SourceColumn = ColumnNames.Reviso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Aprobo)
		p.SourceColumn = ColumnNames.Aprobo
		p.SourceVersion = DataRowVersion.Current

		' This is the last of the 24 parameters. A column added to the table needs an entry here,
		' in Parameters and in ColumnNames, or insert and update will not send it.
		p = cmd.Parameters.Add(Parameters.Despachado)
		p.SourceColumn = ColumnNames.Despachado
		p.SourceVersion = DataRowVersion.Current


	End Sub
	
End Class
