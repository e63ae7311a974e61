' Maps the NotasInternas_Encabezado table onto a business entity built on the dOOdads
' SqlClientEntity base, with one typed property and one string property for each of its fifteen
' columns. The Where and Aggregate clause objects build WhereParameter and AggregateParameter
' objects and register them with the entity's Query. Loading goes through the LoadAll and
' LoadByPrimaryKey stored procedures. Saving goes through insert, update and delete stored
' procedures whose parameters are bound to row columns by name. The ColumnNames, PropertyNames and
' Parameters classes are the shared vocabulary. Every other member keys its column access or
' SqlParameter on them, so a column rename must be made in all three.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers work with a derived class, which can override the Overridable
''' loaders and properties. The column layout here stays in one place.
''' </summary>
Public MustInherit Class _NotasInternas_Encabezado
	Inherits SqlClientEntity

	Public Sub New()
		' The table name is used both as the source for dynamic queries and as the mapping name.
		' Both must match the database table, or loads and saves run against the wrong object.
		Me.QuerySource = "NotasInternas_Encabezado"
		Me.MappingName = "NotasInternas_Encabezado"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality conditions on this entity's columns. It offers two kinds of access: cached
    ''' per-column properties, where each column gets at most one condition, and the TearOff object,
    ''' which adds a new condition on every access.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is kept so the nested TearOff class can reach its Query. A nested class may
        ''' read this private field of its containing class.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Created on first use and then reused for the life of this clause. It holds only a
		''' back-reference, so sharing one instance is harmless, and WhereClauseReset leaves it in
		''' place.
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
		''' Each property getter here creates a brand-new WhereParameter with the Equal operand and
		''' adds it to the entity's Query before returning it. Reading the same property twice
		''' therefore registers two separate conditions.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' For example, reading TearOff.Fecha twice yields two distinct parameters on
					' the "fecha" column. Each can be configured separately, for instance as the
					' two ends of a date range, which the cached Where.Fecha cannot do.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' Registration happens inside the getter itself. Merely evaluating the
					' property, even only to inspect it, adds a condition to the query.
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

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Vencimiento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Vencimiento, Parameters.Vencimiento, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Comprobante() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Comprobante, Parameters.Comprobante, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cuentacontable() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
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


			''' <summary>
			''' The back-reference that lets every getter reach the owning clause's entity and its
			''' Query.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' The first read asks TearOff for a new parameter, which registers it, and stores it.
		''' Later reads return that same object without registering again, so repeated use of
		''' Where.Numero configures one condition.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				' Trace: the first Where.Numero finds _Numero_W Nothing, so it calls
				' TearOff.Numero, which adds one parameter to the Query, and caches the result. A
				' second Where.Numero skips the branch and returns the cached object, leaving the
				' Query with one "numero" condition.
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

		Public ReadOnly Property Anulado() As WhereParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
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

		Public ReadOnly Property Vencimiento() As WhereParameter 
			Get
				If _Vencimiento_W Is Nothing Then
					_Vencimiento_W = TearOff.Vencimiento
				End If
				Return _Vencimiento_W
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

		Public ReadOnly Property Comprobante() As WhereParameter 
			Get
				If _Comprobante_W Is Nothing Then
					_Comprobante_W = TearOff.Comprobante
				End If
				Return _Comprobante_W
			End Get
		End Property

		Public ReadOnly Property Cuentacontable() As WhereParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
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

		Public ReadOnly Property Espera() As WhereParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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

		''' <summary>
		''' One cache slot per column, holding the parameter already registered through the cached
		''' properties. Nothing means that column has no cached condition yet.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Vencimiento_W As WhereParameter = Nothing
		Private _Factura_W As WhereParameter = Nothing
		Private _Comprobante_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing

		''' <summary>
		''' Returns the clause to an empty state so a fresh set of conditions can be built for the
		''' next query. It clears the caches here and the conditions in the Query, and both halves
		''' are needed.
		''' </summary>
		Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Fecha_W = Nothing
		_Vencimiento_W = Nothing
		_Factura_W = Nothing
		_Comprobante_W = Nothing
		_Cuentacontable_W = Nothing
		_Valor_W = Nothing
		_Espera_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
				' Flushing is paired with clearing the caches above. If the caches stayed,
				' Where.Numero would hand back an object no longer in the Query, and settings on
				' it would silently have no effect. If the flush were skipped, earlier conditions
				' would still apply. Parameters added through TearOff are removed by this flush
				' too.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The owning entity, whose Query receives every parameter this clause and its TearOff
		''' create.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	

	''' <summary>
	''' One WhereClause per entity, created on first access. FlushData drops it, so the next access
	''' after a flush starts with empty caches.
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
    ''' Mirrors WhereClause for aggregate parameters. Cached per-column properties register at most
    ''' one parameter each, and TearOff registers a new one on every access.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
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
		''' Each getter creates an AggregateParameter for its column and adds it to the Query
		''' immediately. There is no operand here, unlike the where version, and a repeated read
		''' adds another aggregate on the same column.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					' For example, reading TearOff.Valor twice gives two independent aggregates on
					' "valor", which the caller can set up differently. The cached Aggregate.Valor
					' would return one object both times.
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

			Public ReadOnly Property Anulado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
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

			Public ReadOnly Property Vencimiento() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vencimiento, Parameters.Vencimiento)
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

			Public ReadOnly Property Comprobante() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Comprobante, Parameters.Comprobante)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cuentacontable() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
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

			Public ReadOnly Property Espera() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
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


			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' The same lazy-caching scheme as the where clause. The first read registers through
		''' TearOff and stores the result, and later reads reuse it until AggregateClauseReset.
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

		Public ReadOnly Property Anulado() As AggregateParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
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

		Public ReadOnly Property Vencimiento() As AggregateParameter 
			Get
				If _Vencimiento_W Is Nothing Then
					_Vencimiento_W = TearOff.Vencimiento
				End If
				Return _Vencimiento_W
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

		Public ReadOnly Property Comprobante() As AggregateParameter 
			Get
				If _Comprobante_W Is Nothing Then
					_Comprobante_W = TearOff.Comprobante
				End If
				Return _Comprobante_W
			End Get
		End Property

		Public ReadOnly Property Cuentacontable() As AggregateParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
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

		Public ReadOnly Property Espera() As AggregateParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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

		''' <summary>
		''' One cache slot per column. Nothing means no aggregate has been registered through the
		''' cached property for that column.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Vencimiento_W As AggregateParameter = Nothing
		Private _Factura_W As AggregateParameter = Nothing
		Private _Comprobante_W As AggregateParameter = Nothing
		Private _Cuentacontable_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears every cached aggregate and the Query's aggregate list together, for the same
		''' reason as WhereClauseReset: a stale cache would return parameters that are no longer
		''' part of the Query.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Fecha_W = Nothing
		_Vencimiento_W = Nothing
		_Factura_W = Nothing
		_Comprobante_W = Nothing
		_Cuentacontable_W = Nothing
		_Valor_W = Nothing
		_Espera_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
				' Only aggregate parameters are flushed. Where conditions built through the Where
				' clause stay in the Query.
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
    End Class	

	''' <summary>
	''' Lazily created once per entity, and discarded by FlushData so a new clause with empty caches
	''' is built on next use.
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
	''' Adds nothing beyond the base behaviour. A derived class can override this to give new rows
	''' starting column values after calling the base.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Drops both clause objects before the base flush, so a later Where or Aggregate access
	''' rebuilds them. Cached parameters from before the flush are never handed out again.
	''' </summary>
	Public Overrides Sub FlushData()
		' The clauses are discarded rather than reset. Removing conditions from the Query is left
		' to the base FlushData call below.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	
	''' <summary>
	''' Loads every row through the LoadAll stored procedure and returns the Boolean result of
	''' LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
		
		' No parameters are passed, so the variable is left as Nothing rather than an empty list.
		Dim paramList As ListDictionary = Nothing
		
    	
		' The procedure name is the entity's SchemaStoredProcedure prefix joined directly to the
		' fixed name, with the whole text wrapped in square brackets. The same construction is
		' used by every command in this class.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_NotasInternas_EncabezadoLoadAll]", paramList, CommandType.StoredProcedure)
		
	End Function

	''' <summary>
	''' Loads by the Numero key alone. Overridable, so a derived class can change how the lookup is
	''' performed.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		Dim paramList As ListDictionary = New ListDictionary()
		' The list is keyed by a fresh @Numero SqlParameter (Char, 12) with the caller's value. A
		' value longer than 12 characters does not fit the declared size.
		paramList.Add(_NotasInternas_Encabezado.Parameters.Numero, Numero)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_NotasInternas_EncabezadoLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' A factory for the stored procedure parameters, one per column. Each property returns a new
	''' SqlParameter on every call. ADO.NET lets a SqlParameter belong to only one parameter
	''' collection at a time, so fresh objects allow the insert, update, delete and load commands
	''' each to add their own.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Char is fixed-length in SQL Server, so a key shorter than 12 characters is
				' stored padded with trailing spaces.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' A size of 0 is given for fixed-size types such as Int and DateTime, where the
				' size argument plays no part.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Vencimiento As SqlParameter
			Get
				Return New SqlParameter("@Vencimiento", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Factura As SqlParameter
			Get
				' VarChar keeps the value's own length up to 12 characters, unlike the padded Char
				' of Numero.
				Return New SqlParameter("@Factura", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Comprobante As SqlParameter
			Get
				Return New SqlParameter("@Comprobante", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cuentacontable As SqlParameter
			Get
				Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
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
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' The exact database column names. They double as the DataTable column names passed to the
	''' base Get/Set methods and as the SourceColumn of every command parameter. The first ten are
	''' lower-case, and the last five keep the upper-case form of their columns.
	''' </summary>
	Public class ColumnNames
		
		''' <summary>
		''' The column is "numero" while the property is "Numero". The maps below depend on that
		''' case difference.
		''' </summary>
		Public Const Numero As String = "numero"
		Public Const Mes As String = "mes"
		Public Const Anulado As String = "anulado"
		Public Const Fecha As String = "fecha"
		Public Const Vencimiento As String = "vencimiento"
		Public Const Factura As String = "factura"
		Public Const Comprobante As String = "comprobante"
		Public Const Cuentacontable As String = "cuentacontable"
		Public Const Valor As String = "valor"
		Public Const Espera As String = "espera"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

		''' <summary>
		''' Translates a database column name to its property name using a Hashtable shared by all
		''' instances and built on the first call.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled only once. Later calls find it already built and go straight to
			' the lookup.
			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Numero) = _NotasInternas_Encabezado.PropertyNames.Numero
				ht(Mes) = _NotasInternas_Encabezado.PropertyNames.Mes
				ht(Anulado) = _NotasInternas_Encabezado.PropertyNames.Anulado
				ht(Fecha) = _NotasInternas_Encabezado.PropertyNames.Fecha
				ht(Vencimiento) = _NotasInternas_Encabezado.PropertyNames.Vencimiento
				ht(Factura) = _NotasInternas_Encabezado.PropertyNames.Factura
				ht(Comprobante) = _NotasInternas_Encabezado.PropertyNames.Comprobante
				ht(Cuentacontable) = _NotasInternas_Encabezado.PropertyNames.Cuentacontable
				ht(Valor) = _NotasInternas_Encabezado.PropertyNames.Valor
				ht(Espera) = _NotasInternas_Encabezado.PropertyNames.Espera
				ht(FECHACREACION) = _NotasInternas_Encabezado.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _NotasInternas_Encabezado.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _NotasInternas_Encabezado.PropertyNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _NotasInternas_Encabezado.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _NotasInternas_Encabezado.PropertyNames.ZONA

			End If
			
			' Hashtable keys are case-sensitive, and a missing key returns Nothing, which CType
			' passes through. ToPropertyName("numero") gives "Numero", while "Numero" or "NUMERO"
			' gives Nothing.
			Return CType(ht(columnName),String)

		End Function
		
		''' <summary>
		''' A shared cache of the column-to-property map. It is separate from the field of the same
		''' name in PropertyNames.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' The public property names of this entity, each paired with the column it reads.
	''' </summary>
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Mes As String = "Mes"
		Public Const Anulado As String = "Anulado"
		Public Const Fecha As String = "Fecha"
		Public Const Vencimiento As String = "Vencimiento"
		Public Const Factura As String = "Factura"
		Public Const Comprobante As String = "Comprobante"
		Public Const Cuentacontable As String = "Cuentacontable"
		Public Const Valor As String = "Valor"
		Public Const Espera As String = "Espera"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

		''' <summary>
		''' The reverse of ColumnNames.ToPropertyName, built lazily into its own shared Hashtable on
		''' the first call.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Numero) = _NotasInternas_Encabezado.ColumnNames.Numero
				ht(Mes) = _NotasInternas_Encabezado.ColumnNames.Mes
				ht(Anulado) = _NotasInternas_Encabezado.ColumnNames.Anulado
				ht(Fecha) = _NotasInternas_Encabezado.ColumnNames.Fecha
				ht(Vencimiento) = _NotasInternas_Encabezado.ColumnNames.Vencimiento
				ht(Factura) = _NotasInternas_Encabezado.ColumnNames.Factura
				ht(Comprobante) = _NotasInternas_Encabezado.ColumnNames.Comprobante
				ht(Cuentacontable) = _NotasInternas_Encabezado.ColumnNames.Cuentacontable
				ht(Valor) = _NotasInternas_Encabezado.ColumnNames.Valor
				ht(Espera) = _NotasInternas_Encabezado.ColumnNames.Espera
				ht(FECHACREACION) = _NotasInternas_Encabezado.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _NotasInternas_Encabezado.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _NotasInternas_Encabezado.ColumnNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _NotasInternas_Encabezado.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _NotasInternas_Encabezado.ColumnNames.ZONA

			End If
			
			' An exact-case match is required. ToColumnName("Fecha") gives "fecha",
			' ToColumnName("FECHACREACION") gives "FECHACREACION", and an unknown name such as
			' "fecha" gives Nothing.
			Return CType(ht(propertyName),String)

		End Function
		
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' The names of the s_ string properties, each formed by prefixing "s_" to the typed property
	''' name, for callers that address those properties by name.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Mes As String = "s_Mes"
		Public Const Anulado As String = "s_Anulado"
		Public Const Fecha As String = "s_Fecha"
		Public Const Vencimiento As String = "s_Vencimiento"
		Public Const Factura As String = "s_Factura"
		Public Const Comprobante As String = "s_Comprobante"
		Public Const Cuentacontable As String = "s_Cuentacontable"
		Public Const Valor As String = "s_Valor"
		Public Const Espera As String = "s_Espera"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed column accessors. Each reads or writes the current row's value through the base
		''' class, keyed by the constant in ColumnNames, so a column with no entry in the loaded
		''' data cannot be reached here.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				' No null check is made at this level. The s_Numero property tests IsColumnNull
				' first and is the way to tell a null key from a value.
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

		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer) 
				MyBase.SetInteger(ColumnNames.Anulado, Value)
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

		Public Overridable Property Vencimiento As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Vencimiento)
			End Get
			Set(ByVal Value As DateTime) 
				MyBase.SetDateTime(ColumnNames.Vencimiento, Value)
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

		Public Overridable Property Comprobante As String
			Get
				Return MyBase.GetString(ColumnNames.Comprobante)
			End Get
			Set(ByVal Value As String) 
				MyBase.SetString(ColumnNames.Comprobante, Value)
			End Set
		End Property

		Public Overridable Property Cuentacontable As String
			Get
				Return MyBase.GetString(ColumnNames.Cuentacontable)
			End Get
			Set(ByVal Value As String) 
				MyBase.SetString(ColumnNames.Cuentacontable, Value)
			End Set
		End Property

		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal) 
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property Espera As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Espera)
			End Get
			Set(ByVal Value As Integer) 
				MyBase.SetInteger(ColumnNames.Espera, Value)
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


	#End Region  

	#Region "String Properties" 

		''' <summary>
		''' The string view of each column. A null column reads as String.Empty, and String.Empty
		''' written back stores null, so the two cannot be told apart through these properties.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				' The null test comes first, so a null column never reaches the base conversion
				' call.
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String) 
				' VB's string "=" treats Nothing as equal to String.Empty. Assigning either
				' Nothing or "" therefore sets the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' The base method converts the text to the column's type and returns it.
					' Assigning that result through Me.Numero makes the write pass through the
					' typed setter, including any override in a derived class.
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
		''' For an integer column, a text such as "1" is converted by SetIntegerAsString and the
		''' Integer result is written through the Anulado property. How text that is not numeric is
		''' handled rests with the base conversion.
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Anulado)
				Else
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Dates cross as text in both directions. The text format read back is whatever
		''' GetDateTimeAsString produces, and parsing on write is done by SetDateTimeAsString.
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

		Public Overridable Property s_Vencimiento As String
			Get
				If Me.IsColumnNull(ColumnNames.Vencimiento) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Vencimiento)
				End If
			End Get
			Set(ByVal Value As String) 
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Vencimiento)
				Else
					Me.Vencimiento = MyBase.SetDateTimeAsString(ColumnNames.Vencimiento, Value)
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

		Public Overridable Property s_Comprobante As String
			Get
				If Me.IsColumnNull(ColumnNames.Comprobante) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Comprobante)
				End If
			End Get
			Set(ByVal Value As String) 
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Comprobante)
				Else
					Me.Comprobante = MyBase.SetStringAsString(ColumnNames.Comprobante, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Cuentacontable As String
			Get
				If Me.IsColumnNull(ColumnNames.Cuentacontable) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Cuentacontable)
				End If
			End Get
			Set(ByVal Value As String) 
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cuentacontable)
				Else
					Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal values move as text here. Assigning "" stores null rather than zero.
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
					Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, Value)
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


	#End Region  	

	''' <summary>
	''' The insert command calls the Insert stored procedure with all fifteen columns. The values
	''' come from each row's Current version when the base class runs the command.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_NotasInternas_EncabezadoInsert]" 
		
		' The insert uses the same parameter list as the update. The procedure must declare all
		' fifteen parameters under exactly these names. None is marked as output, so any value the
		' procedure computes is not copied back to the row.
		CreateParameters(cmd)

		
		Return cmd
	
	End Function
	
	''' <summary>
	''' The update command calls the Update stored procedure with every column, the key included.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_NotasInternas_EncabezadoUpdate]" 

		' Numero is bound to its Current version like every other column. If a loaded row's Numero
		' is changed, the procedure receives the new value rather than the one originally read.
		CreateParameters(cmd)
	
		Return cmd
	
	End Function	
	
	''' <summary>
	''' The delete command passes only the key column to the Delete stored procedure.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_NotasInternas_EncabezadoDelete]" 

		Dim p As SqlParameter
		' A fresh @Numero parameter from the factory, so this command never shares a parameter
		' object with the insert or update commands.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' SourceColumn and SourceVersion tell the data adapter which row column and which version
		' fill this parameter for each row.
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one input parameter per column to the given command, each bound by SourceColumn to the
	''' matching DataTable column. Because the command type is StoredProcedure, SqlClient matches
	''' parameters to the procedure by name, so the order below does not matter but each name does.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Each Parameters call yields a new SqlParameter. Add returns it, so the source-column
		' settings can be applied to the object that is actually in this command.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' Current means the row's present in-memory value is sent, including edits not yet
		' accepted.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Vencimiento)
		p.SourceColumn = ColumnNames.Vencimiento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Factura)
		p.SourceColumn = ColumnNames.Factura
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Comprobante)
		p.SourceColumn = ColumnNames.Comprobante
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cuentacontable)
		p.SourceColumn = ColumnNames.Cuentacontable
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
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

		p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		' ZONA is the last column. A new column must be added here as well as to Parameters,
		' ColumnNames and the procedures, or it will not be saved.
		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current


	End Sub

End Class
