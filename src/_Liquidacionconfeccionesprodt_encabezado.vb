' Maps one table to a dOOdads SqlClientEntity: typed properties and string-typed s_ properties
' read and write the current row's columns, keyed by the ColumnNames constants. Loading runs the
' LoadAll or LoadByPrimaryKey stored procedure, and the protected command builders bind a fresh
' SqlParameter from Parameters to each column for the Insert, Update and Delete procedures. Where
' and Aggregate are lazily created clause objects that register filter and aggregate parameters on
' the entity's Query. FlushData drops both clause objects so the next query starts from new ones.
' The class is MustInherit, so callers work through a derived type.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Only the base class's members are inherited here. Everything below is built on a fixed list of
''' 21 columns, so adding a column means a new entry in every region: the Where and Aggregate
''' tear-offs and caches, both reset methods, the typed and s_ properties, the three name classes
''' and both hashtables, Parameters, and CreateParameters.
''' </summary>
Public MustInherit Class _Liquidacionconfeccionesprodt_encabezado
    Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName get the same table string. The stored procedure names used
	''' further down embed that same string, so renaming the table means changing all of them
	''' together.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "Liquidacionconfeccionesprodt_encabezado"
		Me.MappingName = "Liquidacionconfeccionesprodt_encabezado"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds the filter conditions for this entity. Every condition it creates is added straight to
    ''' the owning entity's Query, so building a filter and running the query share one piece of
    ''' state. Nothing is held here apart from the per-column cache and the entity reference.
    ''' </summary>
    Public Class WhereClause
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
        ''' <summary>
        ''' The tear-off object is created on first use and then reused. It carries no per-column
        ''' state of its own, so one instance per clause is enough. What differs between the
        ''' tear-off and the cached properties below is only whether a second access adds a second
        ''' condition.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Private _tearOff As TearOffWhereParameter

        ''' <summary>
        ''' Each property here builds a brand new WhereParameter on every access and registers it
        ''' with the Query. Reading the same property twice therefore yields two independent
        ''' conditions on that column. That is the route for putting more than one condition on a
        ''' single column, such as the lower and upper bound of a range.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' The condition pairs the column name with a freshly built SqlParameter that
					' carries the column's SQL type and size. Its comparison starts as Equal.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' Registration happens inside the getter, not when a value is assigned. Merely
					' reading the property adds the condition to the query, even if the caller
					' never sets a value on it.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tipoorden() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tipoorden, Parameters.Tipoorden, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Mes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					' For a date window, read TearOff.FECHACREACION twice to get two separate
					' parameters, one per bound. Where.FECHACREACION would hand back the same
					' single cached parameter both times.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Fechaentrega() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fechaentrega, Parameters.Fechaentrega, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Referencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BODEGALIQUIDAR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGALIQUIDAR, Parameters.BODEGALIQUIDAR, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Espera() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					' Valor is bound through a Decimal SqlParameter declared with size 0, like
					' every numeric and date column in Parameters. Only the string columns carry a
					' length.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property OBSERVACIONES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SITIOENT() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SITIOENT, Parameters.SITIOENT, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Totalprendasconfeccionar() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Totalprendasconfeccionar, Parameters.Totalprendasconfeccionar, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Campana() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Campana, Parameters.Campana, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ordencompra() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ordencompra, Parameters.Ordencompra, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ordencomproducciontextil() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ordencomproducciontextil, Parameters.Ordencomproducciontextil, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' This back-reference to the owning clause is how every tear-off property reaches the
			''' entity's Query. Nested classes in Visual Basic may read the containing class's
			''' private _entity field.
			''' </summary>
			Private _clause as WhereClause
        End Class
		
		''' <summary>
		''' The first read creates the condition through the tear-off, which also registers it with
		''' the Query. Later reads return that same object, so Where.Numero can be read several
		''' times while setting up one condition, yet still adds only one. The cache survives until
		''' WhereClauseReset or FlushData.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		''' <summary>
		''' Follows the same cached pattern as Numero. Any change to the caching rule has to be
		''' repeated in all 21 cached properties so they stay consistent.
		''' </summary>
		Public ReadOnly Property Tipoorden() As WhereParameter 
			Get
				If _Tipoorden_W Is Nothing Then
					_Tipoorden_W = TearOff.Tipoorden
				End If
				Return _Tipoorden_W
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

		Public ReadOnly Property Mes() As WhereParameter 
			Get
				If _Mes_W Is Nothing Then
					_Mes_W = TearOff.Mes
				End If
				Return _Mes_W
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

		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Fechaentrega() As WhereParameter 
			Get
				If _Fechaentrega_W Is Nothing Then
					_Fechaentrega_W = TearOff.Fechaentrega
				End If
				Return _Fechaentrega_W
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

		Public ReadOnly Property BODEGALIQUIDAR() As WhereParameter 
			Get
				If _BODEGALIQUIDAR_W Is Nothing Then
					_BODEGALIQUIDAR_W = TearOff.BODEGALIQUIDAR
				End If
				Return _BODEGALIQUIDAR_W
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

		Public ReadOnly Property Anulado() As WhereParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
			End Get
		End Property

		Public ReadOnly Property Espera() As WhereParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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

		Public ReadOnly Property CLAVEUSUARIO() As WhereParameter 
			Get
				If _CLAVEUSUARIO_W Is Nothing Then
					_CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return _CLAVEUSUARIO_W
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

		Public ReadOnly Property SITIOENT() As WhereParameter 
			Get
				If _SITIOENT_W Is Nothing Then
					_SITIOENT_W = TearOff.SITIOENT
				End If
				Return _SITIOENT_W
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

		Public ReadOnly Property Totalprendasconfeccionar() As WhereParameter 
			Get
				If _Totalprendasconfeccionar_W Is Nothing Then
					_Totalprendasconfeccionar_W = TearOff.Totalprendasconfeccionar
				End If
				Return _Totalprendasconfeccionar_W
			End Get
		End Property

		Public ReadOnly Property Campana() As WhereParameter 
			Get
				If _Campana_W Is Nothing Then
					_Campana_W = TearOff.Campana
				End If
				Return _Campana_W
			End Get
		End Property

		Public ReadOnly Property Ordencompra() As WhereParameter 
			Get
				If _Ordencompra_W Is Nothing Then
					_Ordencompra_W = TearOff.Ordencompra
				End If
				Return _Ordencompra_W
			End Get
		End Property

		Public ReadOnly Property Ordencomproducciontextil() As WhereParameter 
			Get
				If _Ordencomproducciontextil_W Is Nothing Then
					_Ordencomproducciontextil_W = TearOff.Ordencomproducciontextil
				End If
				Return _Ordencomproducciontextil_W
			End Get
		End Property
		
		''' <summary>
		''' There is one cache slot per column. Nothing marks a slot as the result of the last
		''' query, so a slot remains set, and its condition stays registered, until WhereClauseReset
		''' clears them all.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Tipoorden_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Fechaentrega_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _BODEGALIQUIDAR_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _SITIOENT_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _Totalprendasconfeccionar_W As WhereParameter = Nothing
		Private _Campana_W As WhereParameter = Nothing
		Private _Ordencompra_W As WhereParameter = Nothing
		Private _Ordencomproducciontextil_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears every cached condition and then empties the Query's where list. Both steps are
        ''' needed. Clearing only the cache would leave the old conditions in the query. Flushing
        ''' only the query would leave the cached properties returning parameters that are no longer
        ''' part of it, so setting their values would have no effect.
        ''' </summary>
        Public Sub WhereClauseReset()
		

			_Numero_W = Nothing
			_Tipoorden_W = Nothing
			_Nit_W = Nothing
			_Mes_W = Nothing
			_FECHACREACION_W = Nothing
			_Fecha_W = Nothing
			_Fechaentrega_W = Nothing
			_Referencia_W = Nothing
			_BODEGALIQUIDAR_W = Nothing
			_BODEGA_W = Nothing
			_Anulado_W = Nothing
			_Espera_W = Nothing
			_Valor_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_OBSERVACIONES_W = Nothing
			_SITIOENT_W = Nothing
			_ZONA_W = Nothing
			_Totalprendasconfeccionar_W = Nothing
			_Campana_W = Nothing
			_Ordencompra_W = Nothing
			_Ordencomproducciontextil_W = Nothing
			' The query flush comes last, after all 21 slots are cleared. From then on, the next
			' access to any column property builds and registers a new condition.
			Me._entity.Query.FlushWhereParameters()

        End Sub
    
        ''' <summary>
        ''' Set only by the constructor and never replaced. Every condition created through this
        ''' clause lands on this entity's Query.
        ''' </summary>
        Private _entity As BusinessEntity
    End Class

    ''' <summary>
    ''' The clause object is created on first access and kept until FlushData sets the field back to
    ''' Nothing. Callers therefore see one shared clause, and one shared cache, per entity between
    ''' flushes.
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
    ''' Nothing means no clause has been requested since construction or the last FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates. Each column property produces an AggregateParameter
    ''' added to the entity's Query through AddAggregateParameter, with the same split between
    ''' tear-off instances and cached instances.
    ''' </summary>
    Public Class AggregateClause
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
    
        ''' <summary>
        ''' The tear-off is created once and reused, as in WhereClause. Each of its properties still
        ''' yields a new AggregateParameter per access.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Private _tearOff As TearOffAggregateParameter

        ''' <summary>
        ''' Every read of a property here adds another aggregate on that column. To apply two
        ''' aggregates to one column, such as a sum and a count of Valor, read the tear-off property
        ''' twice.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
        
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					' Unlike the where version, no operand is passed in. The aggregate pairs only
					' the column name with its typed SqlParameter.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					' As with filters, the aggregate is added to the query at the moment the
					' getter runs.
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tipoorden() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tipoorden, Parameters.Tipoorden)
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

			Public ReadOnly Property Mes() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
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

			Public ReadOnly Property Fecha() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fechaentrega() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fechaentrega, Parameters.Fechaentrega)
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

			Public ReadOnly Property BODEGALIQUIDAR() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGALIQUIDAR, Parameters.BODEGALIQUIDAR)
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

			Public ReadOnly Property Anulado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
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

			Public ReadOnly Property Valor() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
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

			Public ReadOnly Property OBSERVACIONES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SITIOENT() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SITIOENT, Parameters.SITIOENT)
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

			Public ReadOnly Property Totalprendasconfeccionar() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Totalprendasconfeccionar, Parameters.Totalprendasconfeccionar)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Campana() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Campana, Parameters.Campana)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ordencompra() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ordencompra, Parameters.Ordencompra)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ordencomproducciontextil() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ordencomproducciontextil, Parameters.Ordencomproducciontextil)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' This back-reference is the tear-off's only way to reach the entity's Query.
			''' </summary>
			Private _clause as AggregateClause
        End Class
		
		''' <summary>
		''' The first read creates and registers the aggregate through the tear-off, and later reads
		''' return the same instance. Asking for Aggregate.Numero twice therefore still adds a
		''' single aggregate.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Tipoorden() As AggregateParameter 
			Get
				If _Tipoorden_W Is Nothing Then
					_Tipoorden_W = TearOff.Tipoorden
				End If
				Return _Tipoorden_W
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

		Public ReadOnly Property Mes() As AggregateParameter 
			Get
				If _Mes_W Is Nothing Then
					_Mes_W = TearOff.Mes
				End If
				Return _Mes_W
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

		Public ReadOnly Property Fecha() As AggregateParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Fechaentrega() As AggregateParameter 
			Get
				If _Fechaentrega_W Is Nothing Then
					_Fechaentrega_W = TearOff.Fechaentrega
				End If
				Return _Fechaentrega_W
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

		Public ReadOnly Property BODEGALIQUIDAR() As AggregateParameter 
			Get
				If _BODEGALIQUIDAR_W Is Nothing Then
					_BODEGALIQUIDAR_W = TearOff.BODEGALIQUIDAR
				End If
				Return _BODEGALIQUIDAR_W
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

		Public ReadOnly Property Anulado() As AggregateParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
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

		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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

		Public ReadOnly Property OBSERVACIONES() As AggregateParameter 
			Get
				If _OBSERVACIONES_W Is Nothing Then
					_OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return _OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property SITIOENT() As AggregateParameter 
			Get
				If _SITIOENT_W Is Nothing Then
					_SITIOENT_W = TearOff.SITIOENT
				End If
				Return _SITIOENT_W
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

		Public ReadOnly Property Totalprendasconfeccionar() As AggregateParameter 
			Get
				If _Totalprendasconfeccionar_W Is Nothing Then
					_Totalprendasconfeccionar_W = TearOff.Totalprendasconfeccionar
				End If
				Return _Totalprendasconfeccionar_W
			End Get
		End Property

		Public ReadOnly Property Campana() As AggregateParameter 
			Get
				If _Campana_W Is Nothing Then
					_Campana_W = TearOff.Campana
				End If
				Return _Campana_W
			End Get
		End Property

		Public ReadOnly Property Ordencompra() As AggregateParameter 
			Get
				If _Ordencompra_W Is Nothing Then
					_Ordencompra_W = TearOff.Ordencompra
				End If
				Return _Ordencompra_W
			End Get
		End Property

		Public ReadOnly Property Ordencomproducciontextil() As AggregateParameter 
			Get
				If _Ordencomproducciontextil_W Is Nothing Then
					_Ordencomproducciontextil_W = TearOff.Ordencomproducciontextil
				End If
				Return _Ordencomproducciontextil_W
			End Get
		End Property
		
		''' <summary>
		''' These slots are separate from the identically named fields in WhereClause. Each clause
		''' class keeps its own cache, and the two reset methods clear them independently.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Tipoorden_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Fechaentrega_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _BODEGALIQUIDAR_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _OBSERVACIONES_W As AggregateParameter = Nothing
		Private _SITIOENT_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _Totalprendasconfeccionar_W As AggregateParameter = Nothing
		Private _Campana_W As AggregateParameter = Nothing
		Private _Ordencompra_W As AggregateParameter = Nothing
		Private _Ordencomproducciontextil_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Empties the aggregate cache and then the Query's aggregate list. Filters are untouched,
        ''' so a where clause built earlier stays in force.
        ''' </summary>
        Public Sub AggregateClauseReset()
		

			_Numero_W = Nothing
			_Tipoorden_W = Nothing
			_Nit_W = Nothing
			_Mes_W = Nothing
			_FECHACREACION_W = Nothing
			_Fecha_W = Nothing
			_Fechaentrega_W = Nothing
			_Referencia_W = Nothing
			_BODEGALIQUIDAR_W = Nothing
			_BODEGA_W = Nothing
			_Anulado_W = Nothing
			_Espera_W = Nothing
			_Valor_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_OBSERVACIONES_W = Nothing
			_SITIOENT_W = Nothing
			_ZONA_W = Nothing
			_Totalprendasconfeccionar_W = Nothing
			_Campana_W = Nothing
			_Ordencompra_W = Nothing
			_Ordencomproducciontextil_W = Nothing
			' This runs only after every cache slot is cleared. It leaves no cached aggregate
			' pointing at a parameter that the query no longer holds.
			Me._entity.Query.FlushAggregateParameters()

        End Sub
    
        Private _entity As BusinessEntity
    End Class

    ''' <summary>
    ''' Created lazily like Where, and discarded by FlushData. Between flushes every caller shares
    ''' one aggregate cache.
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
    ''' Nothing until the first access, and again after each FlushData.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Adds no behaviour of its own and hands straight to the base. Because it is declared
	''' Overrides without NotOverridable, a derived class can still override it to fill defaults for
	''' a new row.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' Discards both clause objects before the base flush. Otherwise a later Where or Aggregate
	''' access would return cached parameters registered on the query state from before the flush.
	''' The next access now builds a fresh clause with an empty cache.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		' The base flush runs last, after this class's own references to the old query parameters
		' are already gone.
		MyBase.FlushData()
	End Sub
	

#Region "Stored Procedures"
	''' <summary>
	''' Runs the LoadAll stored procedure with no arguments, so every row that procedure returns is
	''' loaded. The Boolean is passed through unchanged from LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean

		' A Nothing dictionary, rather than an empty one, is what is handed to LoadFromSql when
		' the procedure takes no arguments.
		Dim parameters As ListDictionary = Nothing
		
		
        ' The schema prefix is placed inside the square brackets together with the procedure name.
        ' The bracket pair wraps the whole prefixed name, not just the procedure part.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_Liquidacionconfeccionesprodt_encabezadoLoadAll]", parameters, CommandType.StoredProcedure)
        
	End Function

	''' <summary>
	''' Loads by Numero, which the Delete command also uses as its sole key. The key travels as a
	''' Char parameter of length 12, so a longer string would not fit the declared size.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		' Each dictionary entry maps a freshly created SqlParameter, carrying the name @Numero,
		' its type and its size, to the value to send. The key object itself describes the
		' argument.
		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_Liquidacionconfeccionesprodt_encabezado.Parameters.Numero, Numero)
		
        ' Uses the same schema-prefix and bracket pattern as LoadAll. The result again comes
        ' straight from LoadFromSql.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_Liquidacionconfeccionesprodt_encabezadoLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

#End Region	

#Region "Properties" 
	''' <summary>
	''' Reads and writes the column in the current row through the base class's typed accessors.
	''' Each typed property is the single place its column is touched, and the s_ setters also route
	''' their converted values through it.
	''' </summary>
	Public Overridable Property Numero() As String
		Get
			Return MyBase.GetString(ColumnNames.Numero)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Numero, Value)
		End Set
	End Property

	Public Overridable Property Tipoorden() As String
		Get
			Return MyBase.GetString(ColumnNames.Tipoorden)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Tipoorden, Value)
		End Set
	End Property

	Public Overridable Property Nit() As String
		Get
			Return MyBase.GetString(ColumnNames.Nit)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Nit, Value)
		End Set
	End Property

	Public Overridable Property Mes() As String
		Get
			Return MyBase.GetString(ColumnNames.Mes)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Mes, Value)
		End Set
	End Property

	''' <summary>
	''' The date columns are exposed as DateTime. A null column should be checked with IsColumnNull
	''' or read through s_FECHACREACION, which returns an empty string for null.
	''' </summary>
	Public Overridable Property FECHACREACION() As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
		End Set
	End Property

	Public Overridable Property Fecha() As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property

	Public Overridable Property Fechaentrega() As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Fechaentrega)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Fechaentrega, Value)
		End Set
	End Property

	Public Overridable Property Referencia() As String
		Get
			Return MyBase.GetString(ColumnNames.Referencia)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Referencia, Value)
		End Set
	End Property

	Public Overridable Property BODEGALIQUIDAR() As String
		Get
			Return MyBase.GetString(ColumnNames.BODEGALIQUIDAR)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.BODEGALIQUIDAR, Value)
		End Set
	End Property

	Public Overridable Property BODEGA() As String
		Get
			Return MyBase.GetString(ColumnNames.BODEGA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.BODEGA, Value)
		End Set
	End Property

	''' <summary>
	''' Anulado and Espera are plain Integer properties over columns bound as SqlDbType.Int.
	''' </summary>
	Public Overridable Property Anulado() As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Anulado)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Anulado, Value)
		End Set
	End Property

	Public Overridable Property Espera() As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Espera)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Espera, Value)
		End Set
	End Property

	''' <summary>
	''' Valor and Totalprendasconfeccionar are exposed as Decimal and bound as SqlDbType.Decimal.
	''' </summary>
	Public Overridable Property Valor() As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Valor)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Valor, Value)
		End Set
	End Property

	Public Overridable Property CLAVEUSUARIO() As String
		Get
			Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONES() As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONES)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
		End Set
	End Property

	Public Overridable Property SITIOENT() As String
		Get
			Return MyBase.GetString(ColumnNames.SITIOENT)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.SITIOENT, Value)
		End Set
	End Property

	Public Overridable Property ZONA() As String
		Get
			Return MyBase.GetString(ColumnNames.ZONA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.ZONA, Value)
		End Set
	End Property

	Public Overridable Property Totalprendasconfeccionar() As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Totalprendasconfeccionar)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Totalprendasconfeccionar, Value)
		End Set
	End Property

	Public Overridable Property Campana() As String
		Get
			Return MyBase.GetString(ColumnNames.Campana)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Campana, Value)
		End Set
	End Property

	Public Overridable Property Ordencompra() As String
		Get
			Return MyBase.GetString(ColumnNames.Ordencompra)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Ordencompra, Value)
		End Set
	End Property

	Public Overridable Property Ordencomproducciontextil() As String
		Get
			Return MyBase.GetString(ColumnNames.Ordencomproducciontextil)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Ordencomproducciontextil, Value)
		End Set
	End Property


	#End Region  
	
	#Region "String Properties" 

	''' <summary>
	''' This string facade turns database null into an empty string and back. On a null Numero the
	''' getter returns "", and assigning "" later restores null, so a value can round-trip through a
	''' text box without becoming a stored empty string.
	''' </summary>
	Public Overridable Property s_Numero() As String
		Get
			' The null check comes first, so the string conversion in the else branch is only ever
			' asked for a value that is present.
			If Me.IsColumnNull(ColumnNames.Numero) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Numero)
			End If
		End Get
		Set(ByVal value As String)
			' In Visual Basic the = operator treats Nothing as equal to String.Empty. Assigning
			' either Nothing or "" therefore nulls the column. A string of spaces is not empty, so
			' it is stored as given.
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Numero)
			Else
				' The result of the base string conversion is assigned through Me.Numero rather
				' than written to the column directly. Because Numero is overridable, a derived
				' override of that setter also runs for values set through s_Numero.
				Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Tipoorden() As String
		Get
			If Me.IsColumnNull(ColumnNames.Tipoorden) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Tipoorden)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Tipoorden)
			Else
				Me.Tipoorden = MyBase.SetStringAsString(ColumnNames.Tipoorden, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Nit() As String
		Get
			If Me.IsColumnNull(ColumnNames.Nit) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Nit)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Nit)
			Else
				Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Mes() As String
		Get
			If Me.IsColumnNull(ColumnNames.Mes) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Mes)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Mes)
			Else
				Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, value)
			End If
		End Set
	End Property

	''' <summary>
	''' For date columns, GetDateTimeAsString renders the stored DateTime as text. The setter
	''' converts text back through SetDateTimeAsString before assigning it to the typed
	''' FECHACREACION property.
	''' </summary>
	Public Overridable Property s_FECHACREACION() As String
		Get
			If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.FECHACREACION)
			Else
				' Only non-empty text reaches the date conversion; empty text was already turned
				' into a null column above.
				Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Fecha() As String
		Get
			If Me.IsColumnNull(ColumnNames.Fecha) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Fecha)
			Else
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Fechaentrega() As String
		Get
			If Me.IsColumnNull(ColumnNames.Fechaentrega) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fechaentrega)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Fechaentrega)
			Else
				Me.Fechaentrega = MyBase.SetDateTimeAsString(ColumnNames.Fechaentrega, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Referencia() As String
		Get
			If Me.IsColumnNull(ColumnNames.Referencia) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Referencia)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Referencia)
			Else
				Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, value)
			End If
		End Set
	End Property

	Public Overridable Property s_BODEGALIQUIDAR() As String
		Get
			If Me.IsColumnNull(ColumnNames.BODEGALIQUIDAR) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.BODEGALIQUIDAR)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.BODEGALIQUIDAR)
			Else
				Me.BODEGALIQUIDAR = MyBase.SetStringAsString(ColumnNames.BODEGALIQUIDAR, value)
			End If
		End Set
	End Property

	Public Overridable Property s_BODEGA() As String
		Get
			If Me.IsColumnNull(ColumnNames.BODEGA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.BODEGA)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.BODEGA)
			Else
				Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, value)
			End If
		End Set
	End Property

	''' <summary>
	''' Anulado is an Integer column, so non-empty text goes through SetIntegerAsString and the
	''' result lands in the Integer property. Assigning "" stores null, not zero.
	''' </summary>
	Public Overridable Property s_Anulado() As String
		Get
			If Me.IsColumnNull(ColumnNames.Anulado) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Anulado)
			Else
				Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Espera() As String
		Get
			If Me.IsColumnNull(ColumnNames.Espera) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Espera)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Espera)
			Else
				Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, value)
			End If
		End Set
	End Property

	''' <summary>
	''' Valor round-trips through the decimal conversions. An empty string means null, and any other
	''' text is handed to SetDecimalAsString.
	''' </summary>
	Public Overridable Property s_Valor() As String
		Get
			If Me.IsColumnNull(ColumnNames.Valor) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Valor)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Valor)
			Else
				Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, value)
			End If
		End Set
	End Property

	Public Overridable Property s_CLAVEUSUARIO() As String
		Get
			If Me.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
			Else
				Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONES() As String
		Get
			If Me.IsColumnNull(ColumnNames.OBSERVACIONES) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.OBSERVACIONES)
			Else
				Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, value)
			End If
		End Set
	End Property

	Public Overridable Property s_SITIOENT() As String
		Get
			If Me.IsColumnNull(ColumnNames.SITIOENT) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.SITIOENT)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.SITIOENT)
			Else
				Me.SITIOENT = MyBase.SetStringAsString(ColumnNames.SITIOENT, value)
			End If
		End Set
	End Property

	Public Overridable Property s_ZONA() As String
		Get
			If Me.IsColumnNull(ColumnNames.ZONA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.ZONA)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.ZONA)
			Else
				Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Totalprendasconfeccionar() As String
		Get
			If Me.IsColumnNull(ColumnNames.Totalprendasconfeccionar) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Totalprendasconfeccionar)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Totalprendasconfeccionar)
			Else
				Me.Totalprendasconfeccionar = MyBase.SetDecimalAsString(ColumnNames.Totalprendasconfeccionar, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Campana() As String
		Get
			If Me.IsColumnNull(ColumnNames.Campana) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Campana)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Campana)
			Else
				Me.Campana = MyBase.SetStringAsString(ColumnNames.Campana, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Ordencompra() As String
		Get
			If Me.IsColumnNull(ColumnNames.Ordencompra) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Ordencompra)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Ordencompra)
			Else
				Me.Ordencompra = MyBase.SetStringAsString(ColumnNames.Ordencompra, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Ordencomproducciontextil() As String
		Get
			If Me.IsColumnNull(ColumnNames.Ordencomproducciontextil) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Ordencomproducciontextil)
			End If
		End Get
		Set(ByVal value As String)
			If value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Ordencomproducciontextil)
			Else
				' This is the last of the 21 string properties. Each repeats the same
				' null-to-empty rule, so a change to that rule has to be made in all of them.
				Me.Ordencomproducciontextil = MyBase.SetStringAsString(ColumnNames.Ordencomproducciontextil, value)
			End If
		End Set
	End Property


	#End Region  	

	#Region "Mapping"	
    ''' <summary>
    ''' The database column names as they are spelled in the table and the stored procedures. Their
    ''' case differs from the property names for most columns, for example "numero" against Numero.
    ''' </summary>
    Public class ColumnNames
	
        ''' <summary>
        ''' These constants are the keys for every typed getter and setter, the where and aggregate
        ''' parameters, and each SourceColumn binding in the commands. A misspelling here breaks all
        ''' of them at once for that column.
        ''' </summary>
        Public Const Numero As String = "numero"
        Public Const Tipoorden As String = "tipoorden"
        Public Const Nit As String = "nit"
        Public Const Mes As String = "mes"
        Public Const FECHACREACION As String = "FECHACREACION"
        Public Const Fecha As String = "fecha"
        Public Const Fechaentrega As String = "fechaentrega"
        Public Const Referencia As String = "referencia"
        Public Const BODEGALIQUIDAR As String = "BODEGALIQUIDAR"
        Public Const BODEGA As String = "BODEGA"
        Public Const Anulado As String = "anulado"
        Public Const Espera As String = "espera"
        Public Const Valor As String = "valor"
        Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
        Public Const OBSERVACIONES As String = "OBSERVACIONES"
        Public Const SITIOENT As String = "SITIOENT"
        Public Const ZONA As String = "ZONA"
        Public Const Totalprendasconfeccionar As String = "totalprendasconfeccionar"
        Public Const Campana As String = "campana"
        Public Const Ordencompra As String = "ordencompra"
        Public Const Ordencomproducciontextil As String = "ordencomproducciontextil"

		''' <summary>
		''' Maps a column name to the matching property name. Lookup is case-sensitive, because the
		''' Hashtable is created without a comparer. ToPropertyName("numero") returns "Numero", but
		''' ToPropertyName("Numero") finds no key and returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled on the first call and kept in a shared field, so every later
			' call across all instances reuses it.
			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Numero) = "Numero"
				ht(Tipoorden) = "Tipoorden"
				ht(Nit) = "Nit"
				ht(Mes) = "Mes"
				ht(FECHACREACION) = "FECHACREACION"
				ht(Fecha) = "Fecha"
				ht(Fechaentrega) = "Fechaentrega"
				ht(Referencia) = "Referencia"
				ht(BODEGALIQUIDAR) = "BODEGALIQUIDAR"
				ht(BODEGA) = "BODEGA"
				ht(Anulado) = "Anulado"
				ht(Espera) = "Espera"
				ht(Valor) = "Valor"
				ht(CLAVEUSUARIO) = "CLAVEUSUARIO"
				ht(OBSERVACIONES) = "OBSERVACIONES"
				ht(SITIOENT) = "SITIOENT"
				ht(ZONA) = "ZONA"
				ht(Totalprendasconfeccionar) = "Totalprendasconfeccionar"
				ht(Campana) = "Campana"
				ht(Ordencompra) = "Ordencompra"
				ht(Ordencomproducciontextil) = "Ordencomproducciontextil"

			End If
			
			' A name that is not in the table yields Nothing from the Hashtable, and CType passes
			' Nothing through. Callers get Nothing, not an exception, for an unknown column.
			Return CType(ht(columnName), String)

		End Function

		''' <summary>
		''' This is shared across all instances and is separate from the field of the same name in
		''' PropertyNames.
		''' </summary>
		Shared Private ht  As Hashtable = Nothing		
    End class

    ''' <summary>
    ''' The .NET property names, used as the keys for ToColumnName. For FECHACREACION,
    ''' BODEGALIQUIDAR, BODEGA, CLAVEUSUARIO, OBSERVACIONES, SITIOENT and ZONA the property name and
    ''' column name are identical.
    ''' </summary>
    Public class PropertyNames
	
        Public Const Numero As String = "Numero"
        Public Const Tipoorden As String = "Tipoorden"
        Public Const Nit As String = "Nit"
        Public Const Mes As String = "Mes"
        Public Const FECHACREACION As String = "FECHACREACION"
        Public Const Fecha As String = "Fecha"
        Public Const Fechaentrega As String = "Fechaentrega"
        Public Const Referencia As String = "Referencia"
        Public Const BODEGALIQUIDAR As String = "BODEGALIQUIDAR"
        Public Const BODEGA As String = "BODEGA"
        Public Const Anulado As String = "Anulado"
        Public Const Espera As String = "Espera"
        Public Const Valor As String = "Valor"
        Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
        Public Const OBSERVACIONES As String = "OBSERVACIONES"
        Public Const SITIOENT As String = "SITIOENT"
        Public Const ZONA As String = "ZONA"
        Public Const Totalprendasconfeccionar As String = "Totalprendasconfeccionar"
        Public Const Campana As String = "Campana"
        Public Const Ordencompra As String = "Ordencompra"
        Public Const Ordencomproducciontextil As String = "Ordencomproducciontextil"

		''' <summary>
		''' This is the reverse of ColumnNames.ToPropertyName. ToColumnName("Valor") returns
		''' "valor", while ToColumnName("valor") returns Nothing because keys are matched
		''' case-sensitively.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Numero) = "numero"
				ht(Tipoorden) = "tipoorden"
				ht(Nit) = "nit"
				ht(Mes) = "mes"
				ht(FECHACREACION) = "FECHACREACION"
				ht(Fecha) = "fecha"
				ht(Fechaentrega) = "fechaentrega"
				ht(Referencia) = "referencia"
				ht(BODEGALIQUIDAR) = "BODEGALIQUIDAR"
				ht(BODEGA) = "BODEGA"
				ht(Anulado) = "anulado"
				ht(Espera) = "espera"
				ht(Valor) = "valor"
				ht(CLAVEUSUARIO) = "CLAVEUSUARIO"
				ht(OBSERVACIONES) = "OBSERVACIONES"
				ht(SITIOENT) = "SITIOENT"
				ht(ZONA) = "ZONA"
				ht(Totalprendasconfeccionar) = "totalprendasconfeccionar"
				ht(Campana) = "campana"
				ht(Ordencompra) = "ordencompra"
				ht(Ordencomproducciontextil) = "ordencomproducciontextil"

			End If
			
			' An unknown property name comes back as Nothing, the same way as in ToPropertyName.
			Return CType(ht(propertyName), String)

		End Function

		Shared Private ht  As Hashtable = Nothing		
    End class

    ''' <summary>
    ''' These names point at the s_ string properties, each formed by prefixing the property name
    ''' with s_, such as "s_Valor". They have no lookup table.
    ''' </summary>
    Public class StringPropertyNames	

        Public Const Numero As String = "s_Numero"
        Public Const Tipoorden As String = "s_Tipoorden"
        Public Const Nit As String = "s_Nit"
        Public Const Mes As String = "s_Mes"
        Public Const FECHACREACION As String = "s_FECHACREACION"
        Public Const Fecha As String = "s_Fecha"
        Public Const Fechaentrega As String = "s_Fechaentrega"
        Public Const Referencia As String = "s_Referencia"
        Public Const BODEGALIQUIDAR As String = "s_BODEGALIQUIDAR"
        Public Const BODEGA As String = "s_BODEGA"
        Public Const Anulado As String = "s_Anulado"
        Public Const Espera As String = "s_Espera"
        Public Const Valor As String = "s_Valor"
        Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
        Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
        Public Const SITIOENT As String = "s_SITIOENT"
        Public Const ZONA As String = "s_ZONA"
        Public Const Totalprendasconfeccionar As String = "s_Totalprendasconfeccionar"
        Public Const Campana As String = "s_Campana"
        Public Const Ordencompra As String = "s_Ordencompra"
        Public Const Ordencomproducciontextil As String = "s_Ordencomproducciontextil"

    End class
	#End Region	
	
	#Region "Parameters"	
    ''' <summary>
    ''' Each property builds a new SqlParameter on every read, never a shared one. ADO.NET does not
    ''' allow one SqlParameter instance to belong to two command parameter collections. The Insert,
    ''' Update and Delete commands and every where or aggregate parameter therefore each get their
    ''' own.
    ''' </summary>
    Protected class Parameters
	
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' The name carries the @ prefix that the stored procedures expect. Numero is
				' fixed-width Char 12, so a shorter key is padded by the database and a longer one
				' does not fit the declared size.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Tipoorden As SqlParameter
			Get
				Return New SqlParameter("@Tipoorden", SqlDbType.VarChar, 3)
			End Get
		End Property

		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property

		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				' The date, integer and decimal parameters are declared with size 0. For these
				' types the size argument does not set a length the way it does for the Char and
				' VarChar columns.
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Fechaentrega As SqlParameter
			Get
				Return New SqlParameter("@Fechaentrega", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property BODEGALIQUIDAR As SqlParameter
			Get
				Return New SqlParameter("@BODEGALIQUIDAR", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				Return New SqlParameter("@BODEGA", SqlDbType.Char, 3)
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

		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Valor is declared as Decimal with size 0. No precision or scale is set on the
				' parameter here.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				' OBSERVACIONES, Campana, Ordencompra and Ordencomproducciontextil are declared as
				' VarChar 4000. The other text columns use short fixed Char or VarChar lengths,
				' from 3 up to 30.
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property SITIOENT As SqlParameter
			Get
				Return New SqlParameter("@SITIOENT", SqlDbType.Char, 30)
			End Get
		End Property

		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property Totalprendasconfeccionar As SqlParameter
			Get
				Return New SqlParameter("@Totalprendasconfeccionar", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Campana As SqlParameter
			Get
				Return New SqlParameter("@Campana", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property Ordencompra As SqlParameter
			Get
				Return New SqlParameter("@Ordencompra", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property Ordencomproducciontextil As SqlParameter
			Get
				Return New SqlParameter("@Ordencomproducciontextil", SqlDbType.VarChar, 4000)
			End Get
		End Property

    End class	
	#End Region	
	
	''' <summary>
	''' Builds the insert command the base class asks for when saving new rows. It binds all 21
	''' columns through CreateParameters, and each parameter reads from the row's current values.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
        Dim cmd As SqlCommand = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_Liquidacionconfeccionesprodt_encabezadoInsert]"

		' The parameter list is shared with the update command, so the insert and update
		' procedures must accept the same 21 named arguments.
		CreateParameters(cmd)

        Return cmd

    End Function
	
	''' <summary>
	''' Builds the update command with exactly the same bindings as the insert. Only the procedure
	''' name differs.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_Liquidacionconfeccionesprodt_encabezadoUpdate]"

		CreateParameters(cmd)

        Return cmd

    End Function
	
	''' <summary>
	''' Builds the delete command with a single bound parameter, Numero. Rows are deleted by that
	''' key alone, and no other column is passed.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_Liquidacionconfeccionesprodt_encabezadoDelete]"
		
		Dim p As SqlParameter
		' Add returns the parameter it was given, so p refers to the newly added SqlParameter and
		' can be configured in place.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' The key is taken from the row's current version, the same version the insert and update
		' bindings use.
		p.SourceVersion = DataRowVersion.Current

		Return cmd
		
	End Function	
	
	''' <summary>
	''' Adds one parameter per column, in the order the columns are listed in ColumnNames.
	''' SourceColumn ties each parameter to its DataTable column, so the values come from whichever
	''' row is being saved, not from values set on the command.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Each block repeats three steps: add a fresh typed parameter, bind it to its column, and
		' read the row's current value. Every column, the key included, is sent with the same
		' three steps.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tipoorden)
		p.SourceColumn = ColumnNames.Tipoorden
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fechaentrega)
		p.SourceColumn = ColumnNames.Fechaentrega
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGALIQUIDAR)
		p.SourceColumn = ColumnNames.BODEGALIQUIDAR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SITIOENT)
		p.SourceColumn = ColumnNames.SITIOENT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Totalprendasconfeccionar)
		p.SourceColumn = ColumnNames.Totalprendasconfeccionar
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Campana)
		p.SourceColumn = ColumnNames.Campana
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ordencompra)
		p.SourceColumn = ColumnNames.Ordencompra
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ordencomproducciontextil)
		p.SourceColumn = ColumnNames.Ordencomproducciontextil
		p.SourceVersion = DataRowVersion.Current


	End Sub

End Class
