' Maps one row set of the Liquidacionordenesprodt2_2000 table onto an abstract dOOdads entity that
' a concrete subclass completes. Typed and string-valued properties read and write the current
' row's columns through the SqlClientEntity base by column name. Lazily built Where and Aggregate
' clause objects queue filter and aggregate parameters on the entity's Query object, and FlushData
' drops both clause objects so the next query starts from fresh ones. Loading and saving run
' through named stored procedures whose names are the schema prefix plus a fixed table-specific
' suffix. The insert, update and delete commands all take their parameter shapes from the nested
' Parameters class and their source columns from ColumnNames.
#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' MustInherit, so this type is only used through a derived class that adds custom behaviour.
''' Everything shared with the rest of the data layer comes from SqlClientEntity, whose row storage,
''' Query object and LoadFromSql the members below depend on.
''' </summary>
Public MustInherit Class _Liquidacionordenesprodt2_2000
	Inherits SqlClientEntity

		''' <summary>
		''' Runs on every construction. The query source and the mapping name must be set before any
		''' load or save, because the base class uses them to know which table or view the entity
		''' reads from and maps to.
		''' </summary>
		Public Sub New()
			' Both values are the bare table name, so reads and writes address the same table.
			Me.QuerySource = "Liquidacionordenesprodt2_2000"
			Me.MappingName = "Liquidacionordenesprodt2_2000"
		End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters for the owning entity's next query. Each property hands back a
    ''' WhereParameter that is already registered with the entity's Query, so the caller only needs
    ''' to set its value or operator afterwards.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is held for the clause's lifetime. Every parameter created through this
        ''' clause is added to that entity's Query, never to another entity's.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Created on first use and then reused, so the clause and its tear-off share one
		''' back-reference. Unlike the cached properties further down, members reached through
		''' TearOff add a new parameter on every access.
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
		''' Stays Nothing until TearOff is first read. WhereClauseReset leaves it in place because
		''' it holds no parameter state of its own.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
	
		''' <summary>
		''' Gives uncached access to the column filters. Reading Where.TearOff.Numero twice creates
		''' and registers two separate Numero conditions, which is how a caller puts more than one
		''' condition on the same column in a single query.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
	
		
			''' <summary>
			''' Every column property below follows the same three steps: build a parameter,
			''' register it, return it.
			''' </summary>
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' The parameter is given the column name, a freshly built SqlParameter with
					' the column's SQL type and size, and Equal as its starting operand. The
					' caller may still change the operand on the returned object.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' Registration happens here, when the getter runs, not when a value is later
					' assigned. Even a read that is never used afterwards leaves a condition
					' queued on the Query.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Id() As WhereParameter
				Get
					' Id is filtered like any other column. Its SqlParameter is an Int with size
					' 0, because the size of fixed-length numeric types is not used.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Asignacion() As WhereParameter
				Get
					' Asignacion uses a VarChar of size 3. A longer value assigned to the returned
					' parameter is sized against that limit when the command is built.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Asignacion, Parameters.Asignacion, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Descripcion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cantidad() As WhereParameter
				Get
					' Decimal columns such as Cantidad get a Decimal SqlParameter with size 0.
					' Precision and scale are not set here.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Lote() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Lote, Parameters.Lote, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Rollo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Rollo, Parameters.Rollo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tela() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tela, Parameters.Tela, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consumo, Parameters.Consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cantidadliquidar() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidadliquidar, Parameters.Cantidadliquidar, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Desperdicioproceso() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Desperdicioproceso, Parameters.Desperdicioproceso, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Sobranterollo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Sobranterollo, Parameters.Sobranterollo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Toleranciadesperdicio() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Toleranciadesperdicio, Parameters.Toleranciadesperdicio, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Telafaltante() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Telafaltante, Parameters.Telafaltante, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumosubtotal() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consumosubtotal, Parameters.Consumosubtotal, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Subtotal() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Subtotal, Parameters.Subtotal, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Subtotaltela() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Subtotaltela, Parameters.Subtotaltela, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					' Anulado is filtered as an Int parameter, the same as Id.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ccostos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Observaciones() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Observaciones, Parameters.Observaciones, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference used to reach the owning clause's private entity field. Nested VB
			''' classes can read that field even though it is Private.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' Cached accessor. The first read creates and registers one Numero condition through
		''' TearOff; later reads return that same object. Where.Numero read three times therefore
		''' still adds only one condition.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				' A Nothing cache means that no Numero condition exists yet for this clause, or
				' that WhereClauseReset has cleared it.
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		''' <summary>
		''' Same caching as Numero. Filtering by primary key is usually done through
		''' LoadByPrimaryKey, but this lets Id be combined with other conditions in one query.
		''' </summary>
		Public ReadOnly Property Id() As WhereParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Asignacion() As WhereParameter 
			Get
				If _Asignacion_W Is Nothing Then
					_Asignacion_W = TearOff.Asignacion
				End If
				Return _Asignacion_W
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

		Public ReadOnly Property Cantidad() As WhereParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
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

		Public ReadOnly Property Lote() As WhereParameter 
			Get
				If _Lote_W Is Nothing Then
					_Lote_W = TearOff.Lote
				End If
				Return _Lote_W
			End Get
		End Property

		Public ReadOnly Property Rollo() As WhereParameter 
			Get
				If _Rollo_W Is Nothing Then
					_Rollo_W = TearOff.Rollo
				End If
				Return _Rollo_W
			End Get
		End Property

		''' <summary>
		''' Tela and Rollo are VarChar(4000) columns, so equality filters on them compare full
		''' long-text values.
		''' </summary>
		Public ReadOnly Property Tela() As WhereParameter 
			Get
				If _Tela_W Is Nothing Then
					_Tela_W = TearOff.Tela
				End If
				Return _Tela_W
			End Get
		End Property

		Public ReadOnly Property Consumo() As WhereParameter 
			Get
				If _Consumo_W Is Nothing Then
					_Consumo_W = TearOff.Consumo
				End If
				Return _Consumo_W
			End Get
		End Property

		Public ReadOnly Property Cantidadliquidar() As WhereParameter 
			Get
				If _Cantidadliquidar_W Is Nothing Then
					_Cantidadliquidar_W = TearOff.Cantidadliquidar
				End If
				Return _Cantidadliquidar_W
			End Get
		End Property

		Public ReadOnly Property Desperdicioproceso() As WhereParameter 
			Get
				If _Desperdicioproceso_W Is Nothing Then
					_Desperdicioproceso_W = TearOff.Desperdicioproceso
				End If
				Return _Desperdicioproceso_W
			End Get
		End Property

		Public ReadOnly Property Sobranterollo() As WhereParameter 
			Get
				If _Sobranterollo_W Is Nothing Then
					_Sobranterollo_W = TearOff.Sobranterollo
				End If
				Return _Sobranterollo_W
			End Get
		End Property

		Public ReadOnly Property Toleranciadesperdicio() As WhereParameter 
			Get
				If _Toleranciadesperdicio_W Is Nothing Then
					_Toleranciadesperdicio_W = TearOff.Toleranciadesperdicio
				End If
				Return _Toleranciadesperdicio_W
			End Get
		End Property

		Public ReadOnly Property Telafaltante() As WhereParameter 
			Get
				If _Telafaltante_W Is Nothing Then
					_Telafaltante_W = TearOff.Telafaltante
				End If
				Return _Telafaltante_W
			End Get
		End Property

		Public ReadOnly Property Consumosubtotal() As WhereParameter 
			Get
				If _Consumosubtotal_W Is Nothing Then
					_Consumosubtotal_W = TearOff.Consumosubtotal
				End If
				Return _Consumosubtotal_W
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

		Public ReadOnly Property Subtotal() As WhereParameter 
			Get
				If _Subtotal_W Is Nothing Then
					_Subtotal_W = TearOff.Subtotal
				End If
				Return _Subtotal_W
			End Get
		End Property

		Public ReadOnly Property Subtotaltela() As WhereParameter 
			Get
				If _Subtotaltela_W Is Nothing Then
					_Subtotaltela_W = TearOff.Subtotaltela
				End If
				Return _Subtotaltela_W
			End Get
		End Property

		''' <summary>
		''' Anulado is an Integer column, so its filter value is an integer; the cached parameter is
		''' reused exactly like the others.
		''' </summary>
		Public ReadOnly Property Anulado() As WhereParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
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

		Public ReadOnly Property Observaciones() As WhereParameter 
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column, 23 in all, mirroring the cached properties above. Each slot
		''' holds the parameter that is already registered on the Query, so clearing a slot alone
		''' would leave the condition queued.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Id_W As WhereParameter = Nothing
		Private _Asignacion_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Cantidad_W As WhereParameter = Nothing
		Private _UNIDADMEDIDA_W As WhereParameter = Nothing
		Private _Lote_W As WhereParameter = Nothing
		Private _Rollo_W As WhereParameter = Nothing
		Private _Tela_W As WhereParameter = Nothing
		Private _Consumo_W As WhereParameter = Nothing
		Private _Cantidadliquidar_W As WhereParameter = Nothing
		Private _Desperdicioproceso_W As WhereParameter = Nothing
		Private _Sobranterollo_W As WhereParameter = Nothing
		Private _Toleranciadesperdicio_W As WhereParameter = Nothing
		Private _Telafaltante_W As WhereParameter = Nothing
		Private _Consumosubtotal_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Subtotal_W As WhereParameter = Nothing
		Private _Subtotaltela_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Ccostos_W As WhereParameter = Nothing
		Private _Observaciones_W As WhereParameter = Nothing


			''' <summary>
			''' Puts the clause back into its starting state. Clearing only the caches would let
			''' stale conditions remain on the Query, and flushing only the Query would let the
			''' cached properties hand out objects no longer registered, so both are done together.
			''' </summary>
			Public Sub WhereClauseReset()

			_Numero_W = Nothing
			_Id_W = Nothing
			_Asignacion_W = Nothing
			_Referencia_W = Nothing
			_Descripcion_W = Nothing
			_Cantidad_W = Nothing
			_UNIDADMEDIDA_W = Nothing
			_Lote_W = Nothing
			_Rollo_W = Nothing
			_Tela_W = Nothing
			_Consumo_W = Nothing
			_Cantidadliquidar_W = Nothing
			_Desperdicioproceso_W = Nothing
			_Sobranterollo_W = Nothing
			_Toleranciadesperdicio_W = Nothing
			_Telafaltante_W = Nothing
			_Consumosubtotal_W = Nothing
			_Valor_W = Nothing
			_Subtotal_W = Nothing
			_Subtotaltela_W = Nothing
			_Anulado_W = Nothing
			_Ccostos_W = Nothing
			_Observaciones_W = Nothing
				' The Query-side flush comes after the caches are cleared. Both must be done
				' before the clause is used for a new query.
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
		''' <summary>
		''' Supplied by the constructor and never reassigned, so a clause always targets the entity
		''' that created it.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Lazily created on first access and then kept until FlushData discards it. Every caller
    ''' between flushes therefore shares one clause object and its cached parameters.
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
		Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
	''' <summary>
	''' The aggregate counterpart of WhereClause. Its properties register AggregateParameter objects
	''' on the entity's Query instead of where conditions, with the same split between cached
	''' properties and an uncached tear-off.
	''' </summary>
	Public Class AggregateClause

		''' <summary>
		''' As with WhereClause, the entity is fixed for the lifetime of the clause.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created once per clause and reused. Each property read through it still registers a new
		''' aggregate parameter.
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
		''' Uncached aggregate access. Reading TearOff.Cantidad twice queues two separate aggregate
		''' parameters on Cantidad, for example so that two different functions can be applied to
		''' one column.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
			''' <summary>
			''' Aggregate parameters receive the column name and a fresh SqlParameter but no
			''' operand. Whatever aggregate function is chosen is set on the returned object by the
			''' caller.
			''' </summary>
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					' As in the where tear-off, registration happens on read, so simply reading
					' the property is enough to add the aggregate to the query.
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Id() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Asignacion() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Asignacion, Parameters.Asignacion)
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

			''' <summary>
			''' Numeric columns such as Cantidad are the typical targets for sums and averages. The
			''' shape of the parameter is the same as for any other column.
			''' </summary>
			Public ReadOnly Property Cantidad() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad, Parameters.Cantidad)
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

			Public ReadOnly Property Lote() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Lote, Parameters.Lote)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Rollo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Rollo, Parameters.Rollo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tela() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tela, Parameters.Tela)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consumo, Parameters.Consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cantidadliquidar() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidadliquidar, Parameters.Cantidadliquidar)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Desperdicioproceso() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Desperdicioproceso, Parameters.Desperdicioproceso)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Sobranterollo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Sobranterollo, Parameters.Sobranterollo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Toleranciadesperdicio() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Toleranciadesperdicio, Parameters.Toleranciadesperdicio)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Telafaltante() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Telafaltante, Parameters.Telafaltante)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumosubtotal() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consumosubtotal, Parameters.Consumosubtotal)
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

			Public ReadOnly Property Subtotal() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Subtotal, Parameters.Subtotal)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Subtotaltela() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Subtotaltela, Parameters.Subtotaltela)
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

			Public ReadOnly Property Ccostos() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ccostos, Parameters.Ccostos)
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


			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' Cached like the where properties: the first read registers one Numero aggregate, and
		''' later reads return it without adding another.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Asignacion() As AggregateParameter 
			Get
				If _Asignacion_W Is Nothing Then
					_Asignacion_W = TearOff.Asignacion
				End If
				Return _Asignacion_W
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

		''' <summary>
		''' Repeated reads of Aggregate.Cantidad share one registered parameter, so changing its
		''' settings in two places changes a single aggregate.
		''' </summary>
		Public ReadOnly Property Cantidad() As AggregateParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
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

		Public ReadOnly Property Lote() As AggregateParameter 
			Get
				If _Lote_W Is Nothing Then
					_Lote_W = TearOff.Lote
				End If
				Return _Lote_W
			End Get
		End Property

		Public ReadOnly Property Rollo() As AggregateParameter 
			Get
				If _Rollo_W Is Nothing Then
					_Rollo_W = TearOff.Rollo
				End If
				Return _Rollo_W
			End Get
		End Property

		Public ReadOnly Property Tela() As AggregateParameter 
			Get
				If _Tela_W Is Nothing Then
					_Tela_W = TearOff.Tela
				End If
				Return _Tela_W
			End Get
		End Property

		Public ReadOnly Property Consumo() As AggregateParameter 
			Get
				If _Consumo_W Is Nothing Then
					_Consumo_W = TearOff.Consumo
				End If
				Return _Consumo_W
			End Get
		End Property

		Public ReadOnly Property Cantidadliquidar() As AggregateParameter 
			Get
				If _Cantidadliquidar_W Is Nothing Then
					_Cantidadliquidar_W = TearOff.Cantidadliquidar
				End If
				Return _Cantidadliquidar_W
			End Get
		End Property

		Public ReadOnly Property Desperdicioproceso() As AggregateParameter 
			Get
				If _Desperdicioproceso_W Is Nothing Then
					_Desperdicioproceso_W = TearOff.Desperdicioproceso
				End If
				Return _Desperdicioproceso_W
			End Get
		End Property

		Public ReadOnly Property Sobranterollo() As AggregateParameter 
			Get
				If _Sobranterollo_W Is Nothing Then
					_Sobranterollo_W = TearOff.Sobranterollo
				End If
				Return _Sobranterollo_W
			End Get
		End Property

		Public ReadOnly Property Toleranciadesperdicio() As AggregateParameter 
			Get
				If _Toleranciadesperdicio_W Is Nothing Then
					_Toleranciadesperdicio_W = TearOff.Toleranciadesperdicio
				End If
				Return _Toleranciadesperdicio_W
			End Get
		End Property

		Public ReadOnly Property Telafaltante() As AggregateParameter 
			Get
				If _Telafaltante_W Is Nothing Then
					_Telafaltante_W = TearOff.Telafaltante
				End If
				Return _Telafaltante_W
			End Get
		End Property

		Public ReadOnly Property Consumosubtotal() As AggregateParameter 
			Get
				If _Consumosubtotal_W Is Nothing Then
					_Consumosubtotal_W = TearOff.Consumosubtotal
				End If
				Return _Consumosubtotal_W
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

		Public ReadOnly Property Subtotal() As AggregateParameter 
			Get
				If _Subtotal_W Is Nothing Then
					_Subtotal_W = TearOff.Subtotal
				End If
				Return _Subtotal_W
			End Get
		End Property

		Public ReadOnly Property Subtotaltela() As AggregateParameter 
			Get
				If _Subtotaltela_W Is Nothing Then
					_Subtotaltela_W = TearOff.Subtotaltela
				End If
				Return _Subtotaltela_W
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

		Public ReadOnly Property Ccostos() As AggregateParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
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

		''' <summary>
		''' Per-column aggregate cache slots. The field names reuse the _W suffix from the where
		''' clause, but they are separate fields of this nested class and hold AggregateParameter
		''' objects.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Id_W As AggregateParameter = Nothing
		Private _Asignacion_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Cantidad_W As AggregateParameter = Nothing
		Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
		Private _Lote_W As AggregateParameter = Nothing
		Private _Rollo_W As AggregateParameter = Nothing
		Private _Tela_W As AggregateParameter = Nothing
		Private _Consumo_W As AggregateParameter = Nothing
		Private _Cantidadliquidar_W As AggregateParameter = Nothing
		Private _Desperdicioproceso_W As AggregateParameter = Nothing
		Private _Sobranterollo_W As AggregateParameter = Nothing
		Private _Toleranciadesperdicio_W As AggregateParameter = Nothing
		Private _Telafaltante_W As AggregateParameter = Nothing
		Private _Consumosubtotal_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Subtotal_W As AggregateParameter = Nothing
		Private _Subtotaltela_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Ccostos_W As AggregateParameter = Nothing
		Private _Observaciones_W As AggregateParameter = Nothing


			''' <summary>
			''' Clears every cached aggregate and flushes the aggregate list on the Query, for the
			''' same reason given for WhereClauseReset. Where conditions are left untouched.
			''' </summary>
			Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Id_W = Nothing
		_Asignacion_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Cantidad_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_Lote_W = Nothing
		_Rollo_W = Nothing
		_Tela_W = Nothing
		_Consumo_W = Nothing
		_Cantidadliquidar_W = Nothing
		_Desperdicioproceso_W = Nothing
		_Sobranterollo_W = Nothing
		_Toleranciadesperdicio_W = Nothing
		_Telafaltante_W = Nothing
		_Consumosubtotal_W = Nothing
		_Valor_W = Nothing
		_Subtotal_W = Nothing
		_Subtotaltela_W = Nothing
		_Anulado_W = Nothing
		_Ccostos_W = Nothing
		_Observaciones_W = Nothing
				' Only aggregate parameters are flushed here. Where conditions need their own
				' WhereClauseReset.
				Me._entity.Query.FlushAggregateParameters()

			End Sub
	
		''' <summary>
		''' The owning entity, fixed at construction.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Lazily created and shared until FlushData discards it, just like Where.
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
		Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Only delegates to the base class. It is declared here so a derived class can override it and
	''' still call this layer.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
	
	''' <summary>
	''' Discards both clause objects before the base flush, so that the next read of Where or
	''' Aggregate builds a new clause with empty caches.
	''' </summary>
	Public Overrides Sub FlushData()
		' Dropping the reference does not call WhereClauseReset. Any clearing of parameters
		' already queued on the Query is left to the base FlushData that follows.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		' Runs last, after the clause references are already gone. Nothing in the base flush can
		' therefore be reached again through the old cached parameter objects.
		MyBase.FlushData()
	End Sub
		
	''' <summary>
	''' Loads every row the LoadAll stored procedure returns into this entity and passes back the
	''' Boolean that LoadFromSql gives.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' No arguments are passed. The procedure receives Nothing in place of a parameter
		' dictionary.
		Dim parameters As ListDictionary = Nothing
		
	
		' The procedure name is the SchemaStoredProcedure prefix followed by the fixed name, all
		' inside one pair of square brackets. Queued where conditions play no part, because this
		' goes straight to a stored procedure.
		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_Liquidacionordenesprodt2_2000LoadAll]", parameters, CommandType.StoredProcedure)

	End Function

	''' <summary>
	''' Overridable so a subclass can change how a single row is fetched. The Boolean result comes
	''' from LoadFromSql.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		' A ListDictionary keyed by SqlParameter objects is the form LoadFromSql receives its
		' arguments in throughout this class.
		Dim parameters As ListDictionary = New ListDictionary()
		' Parameters.Id builds a new Int parameter named @Id each time it is read. That object is
		' the key, and the integer argument is its value; for example, LoadByPrimaryKey(42) passes
		' @Id = 42.
		parameters.Add(_Liquidacionordenesprodt2_2000.Parameters.Id, Id)

		' The same bracketed, schema-prefixed naming as LoadAll, here naming the LoadByPrimaryKey
		' procedure.
		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_Liquidacionordenesprodt2_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

  	End Function

	#Region "Parameters"
	''' <summary>
	''' Parameter factory shared by the where and aggregate clauses, LoadByPrimaryKey and the save
	''' commands. Every property returns a new SqlParameter on every read, so no two callers ever
	''' share or change the same instance.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Char of size 12 means a fixed-width value. Shorter strings are normally space-padded by
		''' SQL Server.
		''' </summary>
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Id is an Int. Size 0 is ignored for fixed-length types, and the same holds for
				' Anulado and the Decimal parameters below.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Asignacion As SqlParameter
			Get
				' Size 3 limits Asignacion to three characters.
				Return New SqlParameter("@Asignacion", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 50)
			End Get
		End Property
		
		''' <summary>
		''' Descripcion allows up to 1000 characters, more than any other VarChar here except the
		''' 4000-character ones.
		''' </summary>
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 1000)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cantidad As SqlParameter
			Get
				' No precision or scale is set on this or any other Decimal parameter in this
				' class.
				Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
			Get
				' UNIDADMEDIDA is a Char(15), so its stored values are fixed-width and
				' space-padded.
				Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
			End Get
		End Property
		
		Public Shared ReadOnly Property Lote As SqlParameter
			Get
				Return New SqlParameter("@Lote", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Rollo As SqlParameter
			Get
				' Rollo, Tela and Observaciones all use VarChar(4000).
				Return New SqlParameter("@Rollo", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property Tela As SqlParameter
			Get
				Return New SqlParameter("@Tela", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property Consumo As SqlParameter
			Get
				Return New SqlParameter("@Consumo", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cantidadliquidar As SqlParameter
			Get
				Return New SqlParameter("@Cantidadliquidar", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Desperdicioproceso As SqlParameter
			Get
				Return New SqlParameter("@Desperdicioproceso", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Sobranterollo As SqlParameter
			Get
				Return New SqlParameter("@Sobranterollo", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Toleranciadesperdicio As SqlParameter
			Get
				Return New SqlParameter("@Toleranciadesperdicio", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Telafaltante As SqlParameter
			Get
				Return New SqlParameter("@Telafaltante", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Consumosubtotal As SqlParameter
			Get
				Return New SqlParameter("@Consumosubtotal", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Subtotal As SqlParameter
			Get
				Return New SqlParameter("@Subtotal", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Subtotaltela As SqlParameter
			Get
				Return New SqlParameter("@Subtotaltela", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' Ccostos is a fixed-width Char(20), unlike the VarChar text columns.
		''' </summary>
		Public Shared ReadOnly Property Ccostos As SqlParameter
			Get
				Return New SqlParameter("@Ccostos", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Observaciones As SqlParameter
			Get
				Return New SqlParameter("@Observaciones", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names as they appear in the table. These strings are what the entity uses to
	''' index row data, to set SourceColumn on command parameters and to build where and aggregate
	''' parameters.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Id As String = "id"
		Public Const Asignacion As String = "asignacion"
		Public Const Referencia As String = "referencia"
		Public Const Descripcion As String = "descripcion"
		Public Const Cantidad As String = "cantidad"
		''' <summary>
		''' The only column whose database name is all upper case; every other column name is lower
		''' case.
		''' </summary>
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const Lote As String = "lote"
		Public Const Rollo As String = "rollo"
		Public Const Tela As String = "tela"
		Public Const Consumo As String = "consumo"
		Public Const Cantidadliquidar As String = "cantidadliquidar"
		Public Const Desperdicioproceso As String = "desperdicioproceso"
		Public Const Sobranterollo As String = "sobranterollo"
		Public Const Toleranciadesperdicio As String = "toleranciadesperdicio"
		Public Const Telafaltante As String = "telafaltante"
		Public Const Consumosubtotal As String = "consumosubtotal"
		Public Const Valor As String = "valor"
		Public Const Subtotal As String = "subtotal"
		Public Const Subtotaltela As String = "subtotaltela"
		Public Const Anulado As String = "anulado"
		Public Const Ccostos As String = "ccostos"
		Public Const Observaciones As String = "observaciones"

		''' <summary>
		''' Built on the first call to ToPropertyName and kept for the life of the application
		''' domain. It is Shared, so every instance of every derived class uses the same table.
		''' </summary>
		Private Shared ht As Hashtable = Nothing
				
		''' <summary>
		''' Translates a database column name into the matching .NET property name, for example
		''' "cantidadliquidar" to "Cantidadliquidar".
		''' </summary>
		Public Shared Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled only when it is still Nothing, so the 23 entries are added once
			' and only looked up after that.
			If ht Is Nothing Then
			
				' A default Hashtable compares keys by exact string, so the lookup is
				' case-sensitive: "numero" finds "Numero", but "Numero" finds nothing.
				ht = new Hashtable
				
				ht(Numero) = PropertyNames.Numero
				ht(Id) = PropertyNames.Id
				ht(Asignacion) = PropertyNames.Asignacion
				ht(Referencia) = PropertyNames.Referencia
				ht(Descripcion) = PropertyNames.Descripcion
				ht(Cantidad) = PropertyNames.Cantidad
				ht(UNIDADMEDIDA) = PropertyNames.UNIDADMEDIDA
				ht(Lote) = PropertyNames.Lote
				ht(Rollo) = PropertyNames.Rollo
				ht(Tela) = PropertyNames.Tela
				ht(Consumo) = PropertyNames.Consumo
				ht(Cantidadliquidar) = PropertyNames.Cantidadliquidar
				ht(Desperdicioproceso) = PropertyNames.Desperdicioproceso
				ht(Sobranterollo) = PropertyNames.Sobranterollo
				ht(Toleranciadesperdicio) = PropertyNames.Toleranciadesperdicio
				ht(Telafaltante) = PropertyNames.Telafaltante
				ht(Consumosubtotal) = PropertyNames.Consumosubtotal
				ht(Valor) = PropertyNames.Valor
				ht(Subtotal) = PropertyNames.Subtotal
				ht(Subtotaltela) = PropertyNames.Subtotaltela
				ht(Anulado) = PropertyNames.Anulado
				ht(Ccostos) = PropertyNames.Ccostos
				ht(Observaciones) = PropertyNames.Observaciones

			End If
			
			' A name with no entry makes the Hashtable return Nothing, and CType turns that into a
			' Nothing string rather than raising an error. Callers must therefore check for
			' Nothing.
			Return CType(ht(columnName), String)
			
		End Function
		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' .NET property names, which mostly differ from the column names only by an initial capital.
	''' These are the keys for ToColumnName, the reverse of ColumnNames.ToPropertyName.
	''' </summary>
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Id As String = "Id"
		Public Const Asignacion As String = "Asignacion"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Cantidad As String = "Cantidad"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const Lote As String = "Lote"
		Public Const Rollo As String = "Rollo"
		Public Const Tela As String = "Tela"
		Public Const Consumo As String = "Consumo"
		Public Const Cantidadliquidar As String = "Cantidadliquidar"
		Public Const Desperdicioproceso As String = "Desperdicioproceso"
		Public Const Sobranterollo As String = "Sobranterollo"
		Public Const Toleranciadesperdicio As String = "Toleranciadesperdicio"
		Public Const Telafaltante As String = "Telafaltante"
		Public Const Consumosubtotal As String = "Consumosubtotal"
		Public Const Valor As String = "Valor"
		Public Const Subtotal As String = "Subtotal"
		Public Const Subtotaltela As String = "Subtotaltela"
		Public Const Anulado As String = "Anulado"
		Public Const Ccostos As String = "Ccostos"
		Public Const Observaciones As String = "Observaciones"

		''' <summary>
		''' A separate Shared table, independent of the one in ColumnNames. It is also built lazily
		''' on its first lookup.
		''' </summary>
		Private Shared ht As Hashtable = Nothing
				
		''' <summary>
		''' Translates a property name into its column name, for example "Cantidadliquidar" to
		''' "cantidadliquidar". For UNIDADMEDIDA both names are identical.
		''' </summary>
		Public Shared Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Numero) = ColumnNames.Numero
				ht(Id) = ColumnNames.Id
				ht(Asignacion) = ColumnNames.Asignacion
				ht(Referencia) = ColumnNames.Referencia
				ht(Descripcion) = ColumnNames.Descripcion
				ht(Cantidad) = ColumnNames.Cantidad
				ht(UNIDADMEDIDA) = ColumnNames.UNIDADMEDIDA
				ht(Lote) = ColumnNames.Lote
				ht(Rollo) = ColumnNames.Rollo
				ht(Tela) = ColumnNames.Tela
				ht(Consumo) = ColumnNames.Consumo
				ht(Cantidadliquidar) = ColumnNames.Cantidadliquidar
				ht(Desperdicioproceso) = ColumnNames.Desperdicioproceso
				ht(Sobranterollo) = ColumnNames.Sobranterollo
				ht(Toleranciadesperdicio) = ColumnNames.Toleranciadesperdicio
				ht(Telafaltante) = ColumnNames.Telafaltante
				ht(Consumosubtotal) = ColumnNames.Consumosubtotal
				ht(Valor) = ColumnNames.Valor
				ht(Subtotal) = ColumnNames.Subtotal
				ht(Subtotaltela) = ColumnNames.Subtotaltela
				ht(Anulado) = ColumnNames.Anulado
				ht(Ccostos) = ColumnNames.Ccostos
				ht(Observaciones) = ColumnNames.Observaciones

			End If
			
			' An unknown or wrongly cased property name returns Nothing, exactly as in
			' ToPropertyName.
			Return CType(ht(propertyName), String)
			
		End Function
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string-valued properties further down, one per column, each made by adding
	''' an s_ prefix to the property name. Nothing in this class maps them to columns, so they serve
	''' only as name constants.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Id As String = "s_Id"
		Public Const Asignacion As String = "s_Asignacion"
		Public Const Referencia As String = "s_Referencia"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Cantidad As String = "s_Cantidad"
		Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
		Public Const Lote As String = "s_Lote"
		Public Const Rollo As String = "s_Rollo"
		Public Const Tela As String = "s_Tela"
		Public Const Consumo As String = "s_Consumo"
		Public Const Cantidadliquidar As String = "s_Cantidadliquidar"
		Public Const Desperdicioproceso As String = "s_Desperdicioproceso"
		Public Const Sobranterollo As String = "s_Sobranterollo"
		Public Const Toleranciadesperdicio As String = "s_Toleranciadesperdicio"
		Public Const Telafaltante As String = "s_Telafaltante"
		Public Const Consumosubtotal As String = "s_Consumosubtotal"
		Public Const Valor As String = "s_Valor"
		Public Const Subtotal As String = "s_Subtotal"
		Public Const Subtotaltela As String = "s_Subtotaltela"
		Public Const Anulado As String = "s_Anulado"
		Public Const Ccostos As String = "s_Ccostos"
		Public Const Observaciones As String = "s_Observaciones"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessors index the current row by column name. Assigning a value stores it in the
		''' row; nothing reaches the database until the save commands run.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				' Reads the current row's Numero value as a String through the base getter.
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		''' <summary>
		''' Id is the key that LoadByPrimaryKey and the delete command use. On insert it is filled
		''' from the procedure's output parameter rather than sent as a value.
		''' </summary>
		Public Overridable Property Id As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Asignacion As String
			Get
				Return MyBase.GetString(ColumnNames.Asignacion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Asignacion, Value)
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
		''' Decimal accessor. When the column may be null, prefer s_Cantidad, because it checks for
		''' null before calling any typed getter.
		''' </summary>
		Public Overridable Property Cantidad As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidad)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Cantidad, Value)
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

		Public Overridable Property Lote As String
			Get
				Return MyBase.GetString(ColumnNames.Lote)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Lote, Value)
			End Set
		End Property

		Public Overridable Property Rollo As String
			Get
				Return MyBase.GetString(ColumnNames.Rollo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Rollo, Value)
			End Set
		End Property

		Public Overridable Property Tela As String
			Get
				Return MyBase.GetString(ColumnNames.Tela)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Tela, Value)
			End Set
		End Property

		Public Overridable Property Consumo As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Consumo)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Consumo, Value)
			End Set
		End Property

		Public Overridable Property Cantidadliquidar As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidadliquidar)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Cantidadliquidar, Value)
			End Set
		End Property

		Public Overridable Property Desperdicioproceso As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Desperdicioproceso)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Desperdicioproceso, Value)
			End Set
		End Property

		Public Overridable Property Sobranterollo As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Sobranterollo)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Sobranterollo, Value)
			End Set
		End Property

		Public Overridable Property Toleranciadesperdicio As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Toleranciadesperdicio)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Toleranciadesperdicio, Value)
			End Set
		End Property

		Public Overridable Property Telafaltante As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Telafaltante)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Telafaltante, Value)
			End Set
		End Property

		Public Overridable Property Consumosubtotal As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Consumosubtotal)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Consumosubtotal, Value)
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

		Public Overridable Property Subtotal As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Subtotal)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Subtotal, Value)
			End Set
		End Property

		Public Overridable Property Subtotaltela As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Subtotaltela)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Subtotaltela, Value)
			End Set
		End Property

		''' <summary>
		''' Anulado is kept as an Integer, not a Boolean, so the column's own integer values pass
		''' through unchanged.
		''' </summary>
		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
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

		Public Overridable Property Observaciones As String
			Get
				Return MyBase.GetString(ColumnNames.Observaciones)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Observaciones, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String-valued accessors let any column be read and written as text, for example when
		''' binding to a UI. A null column reads as String.Empty, and an empty string writes back as
		''' a null.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				' The null check runs before the base getter, so a null column never reaches the
				' text conversion and always comes back as an empty string.
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				' In VB, comparing a string with = treats Nothing the same as an empty string.
				' Assigning either Nothing or "" therefore sets the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' The base SetStringAsString returns the converted value, and assigning it
					' through the typed Numero property stores it in the row, so both paths end in
					' the same column write.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' For the integer column, "" reads back when Id is null, otherwise the base class renders
		''' the stored integer as text.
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' The text is turned into an Integer by the base SetIntegerAsString before the
					' typed setter stores it. How text that is not a number is handled depends on
					' that base method.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Asignacion As String
			Get
				If Me.IsColumnNull(ColumnNames.Asignacion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Asignacion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Asignacion)
				Else
					Me.Asignacion = MyBase.SetStringAsString(ColumnNames.Asignacion, Value)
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

		''' <summary>
		''' Decimal round trip: assigning "" nulls Cantidad, and reading it back then gives "". Any
		''' other text is converted by SetDecimalAsString and stored through Cantidad.
		''' </summary>
		Public Overridable Property s_Cantidad As String
			Get
				If Me.IsColumnNull(ColumnNames.Cantidad) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Cantidad)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cantidad)
				Else
					' The number format used for conversion is whatever SetDecimalAsString
					' applies. This property adds no parsing rules of its own.
					Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
				Else
					Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Lote As String
			Get
				If Me.IsColumnNull(ColumnNames.Lote) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Lote)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Lote)
				Else
					Me.Lote = MyBase.SetStringAsString(ColumnNames.Lote, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Rollo As String
			Get
				If Me.IsColumnNull(ColumnNames.Rollo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Rollo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Rollo)
				Else
					Me.Rollo = MyBase.SetStringAsString(ColumnNames.Rollo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Tela As String
			Get
				If Me.IsColumnNull(ColumnNames.Tela) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Tela)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Tela)
				Else
					Me.Tela = MyBase.SetStringAsString(ColumnNames.Tela, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Consumo As String
			Get
				If Me.IsColumnNull(ColumnNames.Consumo) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Consumo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consumo)
				Else
					Me.Consumo = MyBase.SetDecimalAsString(ColumnNames.Consumo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Cantidadliquidar As String
			Get
				If Me.IsColumnNull(ColumnNames.Cantidadliquidar) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Cantidadliquidar)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cantidadliquidar)
				Else
					Me.Cantidadliquidar = MyBase.SetDecimalAsString(ColumnNames.Cantidadliquidar, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Desperdicioproceso As String
			Get
				If Me.IsColumnNull(ColumnNames.Desperdicioproceso) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Desperdicioproceso)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Desperdicioproceso)
				Else
					Me.Desperdicioproceso = MyBase.SetDecimalAsString(ColumnNames.Desperdicioproceso, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Sobranterollo As String
			Get
				If Me.IsColumnNull(ColumnNames.Sobranterollo) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Sobranterollo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Sobranterollo)
				Else
					Me.Sobranterollo = MyBase.SetDecimalAsString(ColumnNames.Sobranterollo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Toleranciadesperdicio As String
			Get
				If Me.IsColumnNull(ColumnNames.Toleranciadesperdicio) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Toleranciadesperdicio)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Toleranciadesperdicio)
				Else
					Me.Toleranciadesperdicio = MyBase.SetDecimalAsString(ColumnNames.Toleranciadesperdicio, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Telafaltante As String
			Get
				If Me.IsColumnNull(ColumnNames.Telafaltante) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Telafaltante)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Telafaltante)
				Else
					Me.Telafaltante = MyBase.SetDecimalAsString(ColumnNames.Telafaltante, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Consumosubtotal As String
			Get
				If Me.IsColumnNull(ColumnNames.Consumosubtotal) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Consumosubtotal)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consumosubtotal)
				Else
					Me.Consumosubtotal = MyBase.SetDecimalAsString(ColumnNames.Consumosubtotal, Value)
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
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Subtotal As String
			Get
				If Me.IsColumnNull(ColumnNames.Subtotal) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Subtotal)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Subtotal)
				Else
					Me.Subtotal = MyBase.SetDecimalAsString(ColumnNames.Subtotal, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Subtotaltela As String
			Get
				If Me.IsColumnNull(ColumnNames.Subtotaltela) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Subtotaltela)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Subtotaltela)
				Else
					Me.Subtotaltela = MyBase.SetDecimalAsString(ColumnNames.Subtotaltela, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Anulado follows the integer pattern: assigning "" makes the column null instead of
		''' storing 0.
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

		Public Overridable Property s_Ccostos As String
			Get
				If Me.IsColumnNull(ColumnNames.Ccostos) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Ccostos)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Ccostos)
				Else
					Me.Ccostos = MyBase.SetStringAsString(ColumnNames.Ccostos, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The last string accessor. Its null handling matches every other one: an empty column
		''' reads as "", and "" or Nothing writes a null.
		''' </summary>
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


	#End Region  	

	#Region "Where Clause"
		''' <summary>
		''' Called by the base class when it saves new rows. The command runs the Insert stored
		''' procedure with every column bound to the row through SourceColumn.
		''' </summary>
		Protected Overrides Function GetInsertCommand() As IDbCommand

			' Create the SqlCommand object and set the type to Stored Procedure
			Dim cmd As SqlCommand = new SqlCommand()
			' Because the command type is StoredProcedure, SqlClient passes parameters by name, so
			' the order used in CreateParameters does not need to match the procedure's
			' declaration order.
			cmd.CommandType = CommandType.StoredProcedure
			' The same bracketed, schema-prefixed naming pattern as the load procedures.
			cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_Liquidacionordenesprodt2_2000Insert]"

			'Set the Parameters
			CreateParameters( cmd )
			Dim p As SqlParameter
			' Parameters.Id builds a new SqlParameter only so that its name "@Id" can be read. The
			' lookup then finds the instance that CreateParameters already added to this command.
			p = cmd.Parameters(Parameters.Id.ParameterName)
			' Turning @Id into an output parameter lets the procedure return the new key. Since
			' its SourceColumn is "id", the returned value can be written back into the inserted
			' row.
			p.Direction = ParameterDirection.Output
			
			' The command is returned without a connection. Attaching one and executing it are
			' left to the base class.
			Return cmd

		End Function

		Protected Overrides Function GetUpdateCommand() As IDbCommand

			' Create the SqlCommand object and set the type to Stored Procedure
			Dim cmd As SqlCommand = new SqlCommand()
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_Liquidacionordenesprodt2_2000Update]"

			'Set the Parameters
			CreateParameters( cmd )

			Return cmd

		End Function

		''' <summary>
		''' Deleting needs only the key, so unlike insert and update this command does not call
		''' CreateParameters.
		''' </summary>
		Protected Overrides Function GetDeleteCommand() As IDbCommand

			' Create the SqlCommand object and set the type to Stored Procedure
			Dim cmd As SqlCommand = new SqlCommand()
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_Liquidacionordenesprodt2_2000Delete]"

			'Set the Parameters
			Dim p As SqlParameter
			' The same @Id Int parameter as elsewhere, bound to the row's id column.
			p = cmd.Parameters.Add(Parameters.Id)
			p.SourceColumn = ColumnNames.Id
			' Current is the row version bound here, the same as in CreateParameters.
			p.SourceVersion = DataRowVersion.Current

			Return cmd

		End Function

		''' <summary>
		''' Adds one parameter for each of the 23 columns, shared by insert and update. A column
		''' added to the table needs a new entry here, in Parameters and in ColumnNames, or its
		''' value will never be sent.
		''' </summary>
		Private Sub CreateParameters( ByVal cmd As SqlCommand)
		
			Dim p As SqlParameter
			' Each step has the same three parts: add a fresh parameter from the factory, bind it
			' to the column of the same name, and read the row's Current version.
			p = cmd.Parameters.Add(Parameters.Numero)
			p.SourceColumn = ColumnNames.Numero
			' SourceVersion Current means the row's present, edited values are sent, not the
			' values originally loaded from the database.
			p.SourceVersion = DataRowVersion.Current

			' @Id is added as an input here. Only GetInsertCommand changes its direction to Output
			' afterwards, so for updates it stays an input.
			p = cmd.Parameters.Add(Parameters.Id)
			p.SourceColumn = ColumnNames.Id
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Asignacion)
			p.SourceColumn = ColumnNames.Asignacion
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Referencia)
			p.SourceColumn = ColumnNames.Referencia
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Descripcion)
			p.SourceColumn = ColumnNames.Descripcion
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Cantidad)
			p.SourceColumn = ColumnNames.Cantidad
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
			p.SourceColumn = ColumnNames.UNIDADMEDIDA
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Lote)
			p.SourceColumn = ColumnNames.Lote
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Rollo)
			p.SourceColumn = ColumnNames.Rollo
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Tela)
			p.SourceColumn = ColumnNames.Tela
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Consumo)
			p.SourceColumn = ColumnNames.Consumo
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Cantidadliquidar)
			p.SourceColumn = ColumnNames.Cantidadliquidar
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Desperdicioproceso)
			p.SourceColumn = ColumnNames.Desperdicioproceso
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Sobranterollo)
			p.SourceColumn = ColumnNames.Sobranterollo
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Toleranciadesperdicio)
			p.SourceColumn = ColumnNames.Toleranciadesperdicio
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Telafaltante)
			p.SourceColumn = ColumnNames.Telafaltante
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Consumosubtotal)
			p.SourceColumn = ColumnNames.Consumosubtotal
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Valor)
			p.SourceColumn = ColumnNames.Valor
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Subtotal)
			p.SourceColumn = ColumnNames.Subtotal
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Subtotaltela)
			p.SourceColumn = ColumnNames.Subtotaltela
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Anulado)
			p.SourceColumn = ColumnNames.Anulado
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Ccostos)
			p.SourceColumn = ColumnNames.Ccostos
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Observaciones)
			p.SourceColumn = ColumnNames.Observaciones
			' The last of the 23 bindings. Every column listed in ColumnNames now has one
			' parameter on the command.
			p.SourceVersion = DataRowVersion.Current


		End Sub
	#End Region	

End Class
