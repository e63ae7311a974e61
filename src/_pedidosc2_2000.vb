' Maps rows of the pedidosc2_2000 source onto a dOOdads SqlClientEntity. Each of its eighteen
' columns gets a typed property and an s_ string property. Rows are loaded, inserted, updated and
' deleted through stored procedures whose names start with proc_pedidosc2_2000. The Where and
' Aggregate clause objects are created on first use and add WhereParameter and AggregateParameter
' objects to the entity's Query. ColumnNames, PropertyNames and StringPropertyNames hold the names
' for each column, and Parameters builds a new SqlParameter on every access. CreateParameters
' binds those parameters to row columns for the insert and update commands, and FlushData drops
' both clause objects so their caches start empty again.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Columns of its twin pedidosp2_2000, whose Numero matches the key of pedidosc1_2000.
''' </summary>
Public MustInherit Class _pedidosc2_2000
    Inherits SqlClientEntity

	''' <summary>
	''' Both the query source and the mapping name are set to pedidosc2_2000 here, before any load
	''' or save can run.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "pedidosc2_2000"
		Me.MappingName = "pedidosc2_2000"
	End Sub

#Region " Where Clause "
    ''' <summary>
    ''' Builds equality conditions on the owning entity's Query, one column at a time, and caches
    ''' the first condition per column so that repeated reads of the same property add it only once.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is kept so that every parameter built through this clause is added to that
        ''' entity's Query and is cleared from it by WhereClauseReset.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "TearOff's"
		''' <summary>
		''' Unlike the cached properties of WhereClause, each read here builds and adds a brand-new
		''' WhereParameter. Reading TearOff.Valor twice therefore puts two separate conditions on
		''' the same column into the Query, for example a lower and an upper bound.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					' The parameter is added on every read of this property, so the getter has a
					' side effect: even a debugger watch on TearOff.Id adds another condition.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Referencia() As WhereParameter
				Get
					' The condition for Referencia carries a Char(40) parameter, so the column
					' name and the SQL type both come from this class's own ColumnNames and
					' Parameters tables.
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

			Public ReadOnly Property Valor() As WhereParameter
				Get
					' Valor is compared through a Decimal parameter. Equal is only the operand it
					' starts with.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cantidad() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cantidad2() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad2, Parameters.Cantidad2, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cantidad3() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad3, Parameters.Cantidad3, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Tarifaiva() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Ccostos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHAREQUERIDA() As WhereParameter
				Get
					' FECHAREQUERIDA is the only DateTime column, so this is the only tear-off
					' whose parameter is SqlDbType.DateTime.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHAREQUERIDA, Parameters.FECHAREQUERIDA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DESPACHOS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DESPACHOS, Parameters.DESPACHOS, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property DOLARES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DOLARES, Parameters.DOLARES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CODIGOPEDIDO() As WhereParameter
				Get
					' CODIGOPEDIDO uses a Char(15) parameter, the same width as UNIDADMEDIDA.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGOPEDIDO, Parameters.CODIGOPEDIDO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ENSAMBLADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back reference through which every property reaches the entity's Query.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' Created on first use and then reused, so the cached WhereClause properties and direct
		''' TearOff reads all go through one instance bound to this clause.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If Me._tearOff Is Nothing Then
					Me._tearOff = new TearOffWhereParameter(Me)
				End If

				Return Me._tearOff
			End Get
		End Property

		Private _tearOff As TearOffWhereParameter
#End Region	

		''' <summary>
		''' Returns the first tear-off parameter made for the column. Later reads give back that
		''' same object instead of adding another condition, until WhereClauseReset empties the
		''' slot.
		''' </summary>
		Public ReadOnly Property Id() As WhereParameter 
			Get
				' The test is on Nothing, so once WhereClauseReset has cleared the slot, the next
				' read adds a new parameter to the Query.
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

		Public ReadOnly Property Cantidad() As WhereParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
			End Get
		End Property

		Public ReadOnly Property Cantidad2() As WhereParameter 
			Get
				If _Cantidad2_W Is Nothing Then
					_Cantidad2_W = TearOff.Cantidad2
				End If
				Return _Cantidad2_W
			End Get
		End Property

		Public ReadOnly Property Cantidad3() As WhereParameter 
			Get
				If _Cantidad3_W Is Nothing Then
					_Cantidad3_W = TearOff.Cantidad3
				End If
				Return _Cantidad3_W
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

		Public ReadOnly Property Ccostos() As WhereParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
			End Get
		End Property

		Public ReadOnly Property FECHAREQUERIDA() As WhereParameter 
			Get
				If _FECHAREQUERIDA_W Is Nothing Then
					_FECHAREQUERIDA_W = TearOff.FECHAREQUERIDA
				End If
				Return _FECHAREQUERIDA_W
			End Get
		End Property

		Public ReadOnly Property DESPACHOS() As WhereParameter 
			Get
				If _DESPACHOS_W Is Nothing Then
					_DESPACHOS_W = TearOff.DESPACHOS
				End If
				Return _DESPACHOS_W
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

		Public ReadOnly Property DOLARES() As WhereParameter 
			Get
				If _DOLARES_W Is Nothing Then
					_DOLARES_W = TearOff.DOLARES
				End If
				Return _DOLARES_W
			End Get
		End Property

		Public ReadOnly Property CODIGOPEDIDO() As WhereParameter 
			Get
				If _CODIGOPEDIDO_W Is Nothing Then
					_CODIGOPEDIDO_W = TearOff.CODIGOPEDIDO
				End If
				Return _CODIGOPEDIDO_W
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
		''' One slot per column, Nothing until the matching property is first read. A non-Nothing
		''' slot means its parameter was already added to the Query.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Numero_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Cantidad_W As WhereParameter = Nothing
		Private _Cantidad2_W As WhereParameter = Nothing
		Private _Cantidad3_W As WhereParameter = Nothing
		Private _Descuento_W As WhereParameter = Nothing
		Private _Tarifaiva_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Ccostos_W As WhereParameter = Nothing
		Private _FECHAREQUERIDA_W As WhereParameter = Nothing
		Private _DESPACHOS_W As WhereParameter = Nothing
		Private _UNIDADMEDIDA_W As WhereParameter = Nothing
		Private _DOLARES_W As WhereParameter = Nothing
		Private _CODIGOPEDIDO_W As WhereParameter = Nothing
		Private _ENSAMBLADO_W As WhereParameter = Nothing

		''' <summary>
		''' Clears the cache and the Query's where parameters together. Without clearing the slots,
		''' a later Where.Numero would return a parameter the Query no longer holds, and that
		''' condition would be lost. Without the flush, old conditions would stay in the Query.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Cantidad_W = Nothing
		_Cantidad2_W = Nothing
		_Cantidad3_W = Nothing
		_Descuento_W = Nothing
		_Tarifaiva_W = Nothing
		_Anulado_W = Nothing
		_Ccostos_W = Nothing
		_FECHAREQUERIDA_W = Nothing
		_DESPACHOS_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_DOLARES_W = Nothing
		_CODIGOPEDIDO_W = Nothing
		_ENSAMBLADO_W = Nothing
			' Runs after every slot is set back to Nothing, so the cache and the Query are emptied
			' in the same call.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives every parameter. It is set once, in the constructor.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Creates one WhereClause bound to this entity on first use and keeps it until FlushData drops
    ''' it, so cached parameters survive between reads of Where.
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
    ''' Nothing until Where is first read, and Nothing again after FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Works like WhereClause but for aggregates. Each property builds an AggregateParameter from a
    ''' column name and its SqlParameter and adds it with AddAggregateParameter, with no operand
    ''' involved.
    ''' </summary>
    Public Class AggregateClause

        ''' <summary>
        ''' The entity is kept so that aggregate parameters go to its Query and AggregateClauseReset
        ''' can flush them from it.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' As with the where tear-off, every read adds another AggregateParameter, so reading
		''' TearOff.Cantidad twice puts two aggregate entries for that column into the Query.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		''' <summary>
		''' The parameter is added on every read, so this getter is not free of side effects even
		''' though the local variable is named where.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Numero() As AggregateParameter
			Get
				' Numero is aggregated through its Char(12) parameter. Which aggregate is applied
				' is not chosen here.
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

		Public ReadOnly Property Cantidad() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad, Parameters.Cantidad)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Cantidad2() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad2, Parameters.Cantidad2)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Cantidad3() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad3, Parameters.Cantidad3)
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

		Public ReadOnly Property Ccostos() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ccostos, Parameters.Ccostos)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property FECHAREQUERIDA() As AggregateParameter
			Get
				' The DateTime column FECHAREQUERIDA gets an aggregate entry through the same path
				' as the numeric columns.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHAREQUERIDA, Parameters.FECHAREQUERIDA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DESPACHOS() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESPACHOS, Parameters.DESPACHOS)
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

		Public ReadOnly Property DOLARES() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOLARES, Parameters.DOLARES)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CODIGOPEDIDO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGOPEDIDO, Parameters.CODIGOPEDIDO)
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


			''' <summary>
			''' Back reference used by each property to reach the entity's Query.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' A single tear-off instance per clause, created on the first read.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If Me._tearOff Is Nothing Then
					Me._tearOff = new TearOffAggregateParameter(Me)
				End If

				Return Me._tearOff
			End Get
		End Property

		''' <summary>
		''' Nothing until TearOff is first read.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter
#End Region	

		''' <summary>
		''' Cached like the Where properties: the first read adds one AggregateParameter for the
		''' column, and later reads return that object until AggregateClauseReset.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter 
			Get
				' Because the test is on Nothing, a cleared slot makes the next read add a fresh
				' aggregate parameter.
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

		Public ReadOnly Property Cantidad() As AggregateParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
			End Get
		End Property

		Public ReadOnly Property Cantidad2() As AggregateParameter 
			Get
				If _Cantidad2_W Is Nothing Then
					_Cantidad2_W = TearOff.Cantidad2
				End If
				Return _Cantidad2_W
			End Get
		End Property

		Public ReadOnly Property Cantidad3() As AggregateParameter 
			Get
				If _Cantidad3_W Is Nothing Then
					_Cantidad3_W = TearOff.Cantidad3
				End If
				Return _Cantidad3_W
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

		Public ReadOnly Property Ccostos() As AggregateParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
			End Get
		End Property

		Public ReadOnly Property FECHAREQUERIDA() As AggregateParameter 
			Get
				If _FECHAREQUERIDA_W Is Nothing Then
					_FECHAREQUERIDA_W = TearOff.FECHAREQUERIDA
				End If
				Return _FECHAREQUERIDA_W
			End Get
		End Property

		Public ReadOnly Property DESPACHOS() As AggregateParameter 
			Get
				If _DESPACHOS_W Is Nothing Then
					_DESPACHOS_W = TearOff.DESPACHOS
				End If
				Return _DESPACHOS_W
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

		Public ReadOnly Property DOLARES() As AggregateParameter 
			Get
				If _DOLARES_W Is Nothing Then
					_DOLARES_W = TearOff.DOLARES
				End If
				Return _DOLARES_W
			End Get
		End Property

		Public ReadOnly Property CODIGOPEDIDO() As AggregateParameter 
			Get
				If _CODIGOPEDIDO_W Is Nothing Then
					_CODIGOPEDIDO_W = TearOff.CODIGOPEDIDO
				End If
				Return _CODIGOPEDIDO_W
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

		''' <summary>
		''' One slot per column. A non-Nothing slot means that column's aggregate parameter is
		''' already in the Query.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Numero_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Cantidad_W As AggregateParameter = Nothing
		Private _Cantidad2_W As AggregateParameter = Nothing
		Private _Cantidad3_W As AggregateParameter = Nothing
		Private _Descuento_W As AggregateParameter = Nothing
		Private _Tarifaiva_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Ccostos_W As AggregateParameter = Nothing
		Private _FECHAREQUERIDA_W As AggregateParameter = Nothing
		Private _DESPACHOS_W As AggregateParameter = Nothing
		Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
		Private _DOLARES_W As AggregateParameter = Nothing
		Private _CODIGOPEDIDO_W As AggregateParameter = Nothing
		Private _ENSAMBLADO_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the slots and then flushes the Query's aggregate parameters. Both steps are
		''' needed so that a later read of Aggregate.Valor adds a fresh parameter rather than
		''' returning one the Query no longer holds.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Cantidad_W = Nothing
		_Cantidad2_W = Nothing
		_Cantidad3_W = Nothing
		_Descuento_W = Nothing
		_Tarifaiva_W = Nothing
		_Anulado_W = Nothing
		_Ccostos_W = Nothing
		_FECHAREQUERIDA_W = Nothing
		_DESPACHOS_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_DOLARES_W = Nothing
		_CODIGOPEDIDO_W = Nothing
		_ENSAMBLADO_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query collects the aggregate parameters.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Created on first use, one per entity, and dropped by FlushData.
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
    ''' Adds no behavior beyond the base AddNew.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' Drops both clause objects before the base flush, so the next read of Where or Aggregate
    ''' builds a new clause with empty caches. This method only drops the cached references and
    ''' calls no Flush method on the Query itself.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub

	''' <summary>
	''' Loads every row through the LoadAll procedure and returns the Boolean that LoadFromSql gives
	''' back.
	''' </summary>
	Public Function LoadAll() As Boolean
		' Nothing is passed instead of a dictionary because this call supplies no arguments.
		Dim parameters As ListDictionary = Nothing
        ' The procedure name is the SchemaStoredProcedure prefix followed by
        ' proc_pedidosc2_2000LoadAll, all inside one pair of square brackets.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_pedidosc2_2000LoadAll]", parameters, CommandType.StoredProcedure)
    End Function

	''' <summary>
	''' Overridable, so a subclass can change how one row is fetched. It sends the key as the only
	''' argument to the LoadByPrimaryKey procedure.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(Id  as Integer) As Boolean
		Dim parameters As ListDictionary = New ListDictionary()
		
		
		' The dictionary key is a new @Id SqlParameter of type Int and the value is the argument,
		' so LoadByPrimaryKey(42) sends @Id = 42.
		parameters.Add(_pedidosc2_2000.Parameters.Id, Id)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_pedidosc2_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
    End Function


	''' <summary>
	''' Typed accessors read and write the current row by column name through the base helpers. Each
	''' one is Overridable, and the s_ setters assign through them, so an override also applies when
	''' a value is set as text.
	''' </summary>
	Public 	Overridable Property Id() As Integer 
			Get
				' GetInteger reads the id column of the current row.
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
	End Property

	''' <summary>
	''' Numero is read and written as String, while its stored-procedure parameter is Char(12).
	''' </summary>
	Public 	Overridable Property Numero() As String 
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
	End Property

	Public 	Overridable Property Referencia() As String 
			Get
				Return MyBase.GetString(ColumnNames.Referencia)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Referencia, Value)
			End Set
	End Property

	Public 	Overridable Property Descripcion() As String 
			Get
				Return MyBase.GetString(ColumnNames.Descripcion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Descripcion, Value)
			End Set
	End Property

	''' <summary>
	''' Valor is one of seven Decimal columns, together with Cantidad, Cantidad2, Cantidad3,
	''' Descuento, Tarifaiva and DOLARES.
	''' </summary>
	Public 	Overridable Property Valor() As Decimal 
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
	End Property

	Public 	Overridable Property Cantidad() As Decimal 
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidad)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Cantidad, Value)
			End Set
	End Property

	Public 	Overridable Property Cantidad2() As Decimal 
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidad2)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Cantidad2, Value)
			End Set
	End Property

	Public 	Overridable Property Cantidad3() As Decimal 
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidad3)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Cantidad3, Value)
			End Set
	End Property

	Public 	Overridable Property Descuento() As Decimal 
			Get
				Return MyBase.GetDecimal(ColumnNames.Descuento)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Descuento, Value)
			End Set
	End Property

	Public 	Overridable Property Tarifaiva() As Decimal 
			Get
				Return MyBase.GetDecimal(ColumnNames.Tarifaiva)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Tarifaiva, Value)
			End Set
	End Property

	''' <summary>
	''' Anulado is stored as Integer through GetInteger and SetInteger, and its parameter is
	''' SqlDbType.Int.
	''' </summary>
	Public 	Overridable Property Anulado() As Integer 
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
	End Property

	Public 	Overridable Property Ccostos() As String 
			Get
				Return MyBase.GetString(ColumnNames.Ccostos)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Ccostos, Value)
			End Set
	End Property

	''' <summary>
	''' FECHAREQUERIDA is read as DateTime. Null checks for it go through s_FECHAREQUERIDA, whose
	''' getter calls IsColumnNull first.
	''' </summary>
	Public 	Overridable Property FECHAREQUERIDA() As DateTime 
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHAREQUERIDA)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHAREQUERIDA, Value)
			End Set
	End Property

	Public 	Overridable Property DESPACHOS() As String 
			Get
				Return MyBase.GetString(ColumnNames.DESPACHOS)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DESPACHOS, Value)
			End Set
	End Property

	Public 	Overridable Property UNIDADMEDIDA() As String 
			Get
				Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
			End Set
	End Property

	Public 	Overridable Property DOLARES() As Decimal 
			Get
				Return MyBase.GetDecimal(ColumnNames.DOLARES)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.DOLARES, Value)
			End Set
	End Property

	Public 	Overridable Property CODIGOPEDIDO() As String 
			Get
				Return MyBase.GetString(ColumnNames.CODIGOPEDIDO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CODIGOPEDIDO, Value)
			End Set
	End Property

	''' <summary>
	''' ENSAMBLADO is the third Integer column, after Id and Anulado.
	''' </summary>
	Public 	Overridable Property ENSAMBLADO() As Integer 
			Get
				Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
			End Set
	End Property


	''' <summary>
	''' A null column reads as String.Empty. Assigning String.Empty stores a database null, and so
	''' does assigning Nothing, because VB's string = treats Nothing as empty. A null therefore
	''' round-trips unchanged through these properties.
	''' </summary>
	Public 	Overridable Property s_Id() As String
			Get
				' The null test comes first, so the formatting helper is never asked to format a
				' null value.
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' Any other text goes straight to the conversion helper, and this setter catches
				' no exception from text that cannot be converted.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' SetIntegerAsString receives the text, and the value it returns is assigned
					' through the Overridable Id property.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
	End Property

	''' <summary>
	''' String columns follow the same rule, so s_Numero can never store an empty string: "" becomes
	''' null, while a single space is passed on as text.
	''' </summary>
	Public 	Overridable Property s_Numero() As String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' The converted value goes through the Numero property, so an override of
					' Numero also sees values set here.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
	End Property

	Public 	Overridable Property s_Referencia() As String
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

	Public 	Overridable Property s_Descripcion() As String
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
	''' Decimal columns use GetDecimalAsString and SetDecimalAsString, so the text format accepted
	''' and produced is decided by those base helpers.
	''' </summary>
	Public 	Overridable Property s_Valor() As String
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

	Public 	Overridable Property s_Cantidad() As String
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
					Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, Value)
				End If
			End Set
	End Property

	Public 	Overridable Property s_Cantidad2() As String
			Get
				If Me.IsColumnNull(ColumnNames.Cantidad2) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Cantidad2)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cantidad2)
				Else
					Me.Cantidad2 = MyBase.SetDecimalAsString(ColumnNames.Cantidad2, Value)
				End If
			End Set
	End Property

	Public 	Overridable Property s_Cantidad3() As String
			Get
				If Me.IsColumnNull(ColumnNames.Cantidad3) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Cantidad3)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cantidad3)
				Else
					Me.Cantidad3 = MyBase.SetDecimalAsString(ColumnNames.Cantidad3, Value)
				End If
			End Set
	End Property

	Public 	Overridable Property s_Descuento() As String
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

	Public 	Overridable Property s_Tarifaiva() As String
			Get
				If Me.IsColumnNull(ColumnNames.Tarifaiva) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Tarifaiva)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Tarifaiva)
				Else
					Me.Tarifaiva = MyBase.SetDecimalAsString(ColumnNames.Tarifaiva, Value)
				End If
			End Set
	End Property

	''' <summary>
	''' Anulado is Integer, so its text goes through GetIntegerAsString and SetIntegerAsString like
	''' s_Id.
	''' </summary>
	Public 	Overridable Property s_Anulado() As String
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

	Public 	Overridable Property s_Ccostos() As String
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
	''' Date text is formatted by GetDateTimeAsString and converted by SetDateTimeAsString, so the
	''' accepted date format is theirs.
	''' </summary>
	Public 	Overridable Property s_FECHAREQUERIDA() As String
			Get
				If Me.IsColumnNull(ColumnNames.FECHAREQUERIDA) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHAREQUERIDA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FECHAREQUERIDA)
				Else
					Me.FECHAREQUERIDA = MyBase.SetDateTimeAsString(ColumnNames.FECHAREQUERIDA, Value)
				End If
			End Set
	End Property

	Public 	Overridable Property s_DESPACHOS() As String
			Get
				If Me.IsColumnNull(ColumnNames.DESPACHOS) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DESPACHOS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DESPACHOS)
				Else
					Me.DESPACHOS = MyBase.SetStringAsString(ColumnNames.DESPACHOS, Value)
				End If
			End Set
	End Property

	Public 	Overridable Property s_UNIDADMEDIDA() As String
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

	''' <summary>
	''' DOLARES follows the Decimal path, the same as s_Valor.
	''' </summary>
	Public 	Overridable Property s_DOLARES() As String
			Get
				If Me.IsColumnNull(ColumnNames.DOLARES) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DOLARES)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DOLARES)
				Else
					Me.DOLARES = MyBase.SetDecimalAsString(ColumnNames.DOLARES, Value)
				End If
			End Set
	End Property

	Public 	Overridable Property s_CODIGOPEDIDO() As String
			Get
				If Me.IsColumnNull(ColumnNames.CODIGOPEDIDO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CODIGOPEDIDO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CODIGOPEDIDO)
				Else
					Me.CODIGOPEDIDO = MyBase.SetStringAsString(ColumnNames.CODIGOPEDIDO, Value)
				End If
			End Set
	End Property

	''' <summary>
	''' ENSAMBLADO is the last column and uses the Integer helpers.
	''' </summary>
	Public 	Overridable Property s_ENSAMBLADO() As String
			Get
				If Me.IsColumnNull(ColumnNames.ENSAMBLADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ENSAMBLADO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ENSAMBLADO)
				Else
					Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
				End If
			End Set
	End Property


    Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pedidosc2_2000Insert]" 
    
        ' Must run before the lookup below, because @Id is found by name in the collection this
        ' call fills.
        Me.CreateParameters(cmd)

		Dim p As SqlParameter        
		' Parameters.Id builds a new object on every read, so only its ParameterName, "@Id", is
		' used here to find the instance already in cmd.Parameters.
		p = cmd.Parameters(Parameters.Id.ParameterName)
			' Every other parameter keeps its default Input direction.
			p.Direction = ParameterDirection.Output
        
        

        Return cmd

    End Function

 	''' <summary>
 	''' Sends all eighteen columns, id included, as input parameters taken from the current version
 	''' of the row being saved.
 	''' </summary>
 	Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pedidosc2_2000Update]"
         
        ' Unlike the insert command, no direction is changed here, so @Id is input only.
        Me.CreateParameters(cmd)

        Return cmd
    End Function	

	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pedidosc2_2000Delete]"
    
        Dim p As SqlParameter
		' A new @Id object is added to this command's collection, separate from the ones the
		' insert and update commands hold.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

        Return cmd
  
    End Function	

	''' <summary>
	''' Adds one parameter per column in declaration order. Each is bound by SourceColumn to its
	''' column and reads DataRowVersion.Current, so a data adapter fills it from the row being
	''' saved. Because every Parameters property returns a new SqlParameter, each command gets its
	''' own instances, and ADO.NET lets a SqlParameter belong to only one parameter collection at a
	''' time.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Add returns the parameter it just added, which lets the next two lines set its binding.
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

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cantidad)
		p.SourceColumn = ColumnNames.Cantidad
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cantidad2)
		p.SourceColumn = ColumnNames.Cantidad2
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cantidad3)
		p.SourceColumn = ColumnNames.Cantidad3
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descuento)
		p.SourceColumn = ColumnNames.Descuento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tarifaiva)
		p.SourceColumn = ColumnNames.Tarifaiva
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ccostos)
		p.SourceColumn = ColumnNames.Ccostos
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHAREQUERIDA)
		p.SourceColumn = ColumnNames.FECHAREQUERIDA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DESPACHOS)
		p.SourceColumn = ColumnNames.DESPACHOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
		p.SourceColumn = ColumnNames.UNIDADMEDIDA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DOLARES)
		p.SourceColumn = ColumnNames.DOLARES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CODIGOPEDIDO)
		p.SourceColumn = ColumnNames.CODIGOPEDIDO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
		p.SourceColumn = ColumnNames.ENSAMBLADO
		p.SourceVersion = DataRowVersion.Current


	End Sub	

    ''' <summary>
    ''' Database column names. The first twelve are lower case and the last six are upper case, and
    ''' both lookup tables depend on these exact spellings.
    ''' </summary>
    Public Class ColumnNames
	
		Public Const Id As String = "id"
		Public Const Numero As String = "numero"
		Public Const Referencia As String = "referencia"
		Public Const Descripcion As String = "descripcion"
		Public Const Valor As String = "valor"
		Public Const Cantidad As String = "cantidad"
		Public Const Cantidad2 As String = "cantidad2"
		Public Const Cantidad3 As String = "cantidad3"
		Public Const Descuento As String = "descuento"
		Public Const Tarifaiva As String = "tarifaiva"
		Public Const Anulado As String = "anulado"
		Public Const Ccostos As String = "ccostos"
		''' <summary>
		''' From FECHAREQUERIDA on, each column name is identical to its property name.
		''' </summary>
		Public Const FECHAREQUERIDA As String = "FECHAREQUERIDA"
		Public Const DESPACHOS As String = "DESPACHOS"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const DOLARES As String = "DOLARES"
		Public Const CODIGOPEDIDO As String = "CODIGOPEDIDO"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"


        ''' <summary>
        ''' Maps a column name to its property name through a Hashtable filled on the first call.
        ''' The default Hashtable comparer is case sensitive, so "ID" finds nothing, and an unknown
        ''' name returns Nothing rather than throwing. For example, "cantidad2" gives "Cantidad2".
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            ' Filled once and then reused by every later call. This table is separate from the one
            ' inside PropertyNames.
            If ht Is Nothing Then
                
                ht = new Hashtable
				
				' Keys are the ColumnNames constants and values are the PropertyNames constants,
				' so adding a column means adding a line here and in ToColumnName.
				ht(Id) = _pedidosc2_2000.PropertyNames.Id
				ht(Numero) = _pedidosc2_2000.PropertyNames.Numero
				ht(Referencia) = _pedidosc2_2000.PropertyNames.Referencia
				ht(Descripcion) = _pedidosc2_2000.PropertyNames.Descripcion
				ht(Valor) = _pedidosc2_2000.PropertyNames.Valor
				ht(Cantidad) = _pedidosc2_2000.PropertyNames.Cantidad
				ht(Cantidad2) = _pedidosc2_2000.PropertyNames.Cantidad2
				ht(Cantidad3) = _pedidosc2_2000.PropertyNames.Cantidad3
				ht(Descuento) = _pedidosc2_2000.PropertyNames.Descuento
				ht(Tarifaiva) = _pedidosc2_2000.PropertyNames.Tarifaiva
				ht(Anulado) = _pedidosc2_2000.PropertyNames.Anulado
				ht(Ccostos) = _pedidosc2_2000.PropertyNames.Ccostos
				ht(FECHAREQUERIDA) = _pedidosc2_2000.PropertyNames.FECHAREQUERIDA
				ht(DESPACHOS) = _pedidosc2_2000.PropertyNames.DESPACHOS
				ht(UNIDADMEDIDA) = _pedidosc2_2000.PropertyNames.UNIDADMEDIDA
				ht(DOLARES) = _pedidosc2_2000.PropertyNames.DOLARES
				ht(CODIGOPEDIDO) = _pedidosc2_2000.PropertyNames.CODIGOPEDIDO
				ht(ENSAMBLADO) = _pedidosc2_2000.PropertyNames.ENSAMBLADO

            End If
            ' Indexing a Hashtable with a missing key yields Nothing, and CType of Nothing to
            ' String stays Nothing.
            Return CType(ht(columnName), String)

        End Function

		''' <summary>
		''' Shared, so one table serves all callers. It is private to ColumnNames.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
    End Class

    ''' <summary>
    ''' Property names as declared on this class. ToColumnName is the reverse of
    ''' ColumnNames.ToPropertyName.
    ''' </summary>
    Public Class PropertyNames
	
		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Valor As String = "Valor"
		Public Const Cantidad As String = "Cantidad"
		Public Const Cantidad2 As String = "Cantidad2"
		Public Const Cantidad3 As String = "Cantidad3"
		Public Const Descuento As String = "Descuento"
		Public Const Tarifaiva As String = "Tarifaiva"
		Public Const Anulado As String = "Anulado"
		Public Const Ccostos As String = "Ccostos"
		Public Const FECHAREQUERIDA As String = "FECHAREQUERIDA"
		Public Const DESPACHOS As String = "DESPACHOS"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const DOLARES As String = "DOLARES"
		Public Const CODIGOPEDIDO As String = "CODIGOPEDIDO"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"


        ''' <summary>
        ''' For example, "Valor" gives "valor" and "DOLARES" gives "DOLARES". Lookups are case
        ''' sensitive, and a name missing from the table returns Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then
                
                ht = new Hashtable
				
				' Keys are property names and values are column names, the inverse of the table in
				' ColumnNames.
				ht(Id) = _pedidosc2_2000.ColumnNames.Id
				ht(Numero) = _pedidosc2_2000.ColumnNames.Numero
				ht(Referencia) = _pedidosc2_2000.ColumnNames.Referencia
				ht(Descripcion) = _pedidosc2_2000.ColumnNames.Descripcion
				ht(Valor) = _pedidosc2_2000.ColumnNames.Valor
				ht(Cantidad) = _pedidosc2_2000.ColumnNames.Cantidad
				ht(Cantidad2) = _pedidosc2_2000.ColumnNames.Cantidad2
				ht(Cantidad3) = _pedidosc2_2000.ColumnNames.Cantidad3
				ht(Descuento) = _pedidosc2_2000.ColumnNames.Descuento
				ht(Tarifaiva) = _pedidosc2_2000.ColumnNames.Tarifaiva
				ht(Anulado) = _pedidosc2_2000.ColumnNames.Anulado
				ht(Ccostos) = _pedidosc2_2000.ColumnNames.Ccostos
				ht(FECHAREQUERIDA) = _pedidosc2_2000.ColumnNames.FECHAREQUERIDA
				ht(DESPACHOS) = _pedidosc2_2000.ColumnNames.DESPACHOS
				ht(UNIDADMEDIDA) = _pedidosc2_2000.ColumnNames.UNIDADMEDIDA
				ht(DOLARES) = _pedidosc2_2000.ColumnNames.DOLARES
				ht(CODIGOPEDIDO) = _pedidosc2_2000.ColumnNames.CODIGOPEDIDO
				ht(ENSAMBLADO) = _pedidosc2_2000.ColumnNames.ENSAMBLADO

            End If
            ' A missing key gives Nothing here, in the same way as ToPropertyName.
            Return CType(ht(propertyName), String)

        End Function

        Shared Private ht As Hashtable = Nothing
    End Class

    ''' <summary>
    ''' Names of the s_ string properties: each is the property name with an s_ prefix, so Valor
    ''' becomes s_Valor.
    ''' </summary>
    Public Class StringPropertyNames
	
		Public Const Id As String = "s_Id"
		Public Const Numero As String = "s_Numero"
		Public Const Referencia As String = "s_Referencia"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Valor As String = "s_Valor"
		Public Const Cantidad As String = "s_Cantidad"
		Public Const Cantidad2 As String = "s_Cantidad2"
		Public Const Cantidad3 As String = "s_Cantidad3"
		Public Const Descuento As String = "s_Descuento"
		Public Const Tarifaiva As String = "s_Tarifaiva"
		Public Const Anulado As String = "s_Anulado"
		Public Const Ccostos As String = "s_Ccostos"
		Public Const FECHAREQUERIDA As String = "s_FECHAREQUERIDA"
		Public Const DESPACHOS As String = "s_DESPACHOS"
		Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
		Public Const DOLARES As String = "s_DOLARES"
		Public Const CODIGOPEDIDO As String = "s_CODIGOPEDIDO"
		Public Const ENSAMBLADO As String = "s_ENSAMBLADO"

    End Class

    ''' <summary>
    ''' Protected factory for each column's SqlParameter. Every read returns a new object carrying
    ''' the stored-procedure argument name, the SqlDbType and the size, so one command's changes to
    ''' its parameter never reach another command.
    ''' </summary>
    Protected Class Parameters
	
		Public Shared ReadOnly Property Id() As SqlParameter
			Get
				' Size 0 is passed for Int, Decimal and DateTime, where the size comes from the
				' type itself.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Numero() As SqlParameter
			Get
				' Char parameters carry their column width: 12 here, 40 for @Referencia, 3 for
				' @DESPACHOS, and 15 for @UNIDADMEDIDA and @CODIGOPEDIDO.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Referencia() As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.Char, 40)
			End Get
		End Property

		Public Shared ReadOnly Property Descripcion() As SqlParameter
			Get
				' The two VarChar parameters are @Descripcion with width 40 and @Ccostos with
				' width 20.
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
			End Get
		End Property

		Public Shared ReadOnly Property Valor() As SqlParameter
			Get
				' Precision and scale are not set on the seven Decimal parameters here.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Cantidad() As SqlParameter
			Get
				Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Cantidad2() As SqlParameter
			Get
				Return New SqlParameter("@Cantidad2", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Cantidad3() As SqlParameter
			Get
				Return New SqlParameter("@Cantidad3", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Descuento() As SqlParameter
			Get
				Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Tarifaiva() As SqlParameter
			Get
				Return New SqlParameter("@Tarifaiva", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Anulado() As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Ccostos() As SqlParameter
			Get
				Return New SqlParameter("@Ccostos", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property FECHAREQUERIDA() As SqlParameter
			Get
				' The only DateTime parameter, matching the FECHAREQUERIDA property's DateTime
				' type.
				Return New SqlParameter("@FECHAREQUERIDA", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property DESPACHOS() As SqlParameter
			Get
				Return New SqlParameter("@DESPACHOS", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property UNIDADMEDIDA() As SqlParameter
			Get
				Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
			End Get
		End Property

		Public Shared ReadOnly Property DOLARES() As SqlParameter
			Get
				Return New SqlParameter("@DOLARES", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CODIGOPEDIDO() As SqlParameter
			Get
				Return New SqlParameter("@CODIGOPEDIDO", SqlDbType.Char, 15)
			End Get
		End Property

		Public Shared ReadOnly Property ENSAMBLADO() As SqlParameter
			Get
				' ENSAMBLADO is an Int parameter, like @Id and @Anulado.
				Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
			End Get
		End Property


    End Class
	
End Class
