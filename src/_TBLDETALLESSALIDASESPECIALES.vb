' Maps the TBLDETALLESSALIDASESPECIALES table onto a dOOdads SqlClientEntity. Typed and
' string-typed properties read and write the fifteen columns of the current row, and stored
' procedures named after the table load, insert, update and delete rows. Query filters and
' aggregates are built through the Where and Aggregate properties. Their nested clause objects
' create WhereParameter and AggregateParameter objects and register them on the entity's Query as
' soon as each is created. Column names come from ColumnNames and SQL parameter shapes from
' Parameters, and both the query builders and the command factories use them. FlushData drops the
' cached clause objects before the base flush, and each clause's Reset method clears its cached
' parameters and then flushes the matching list on Query.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers work through a derived class. The Overridable properties and
''' LoadByPrimaryKey are where such a class can change behaviour. The only per-instance state added
''' here is the pair of lazily built clause objects, which live until FlushData sets them back to
''' Nothing.
''' </summary>
Public MustInherit Class _TBLDETALLESSALIDASESPECIALES
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions for the owning entity's Query. The column properties below give one
    ''' cached condition per column, while TearOff gives a fresh condition on every read. Both paths
    ''' add the condition to Query at the moment it is created, so simply reading a property puts a
    ''' condition into the query.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity given here owns the Query that receives every WhereParameter this clause
        ''' creates, so the clause and the entity work on the same query state.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created on the first read and reused afterwards, so every column property shares one
        ''' TearOffWhereParameter that points back at this clause.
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
        ''' Factory in which every property read builds a new WhereParameter and registers it at
        ''' once. Reading the same property twice therefore adds two conditions on one column, which
        ''' is the way to place more than one condition on a single column. The cached properties of
        ''' WhereClause cannot do that.
        ''' </summary>
        Public class TearOffWhereParameter

            ''' <summary>
            ''' Keeps the parent clause so that the getters can reach _clause._entity.Query. The
            ''' parent's private _entity field is reachable because this class is nested inside
            ''' WhereClause.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub

    
            Public ReadOnly Property NUMERO() As WhereParameter
                Get
                    ' The column name ties the condition to NUMERO, and Parameters.NUMERO supplies
                    ' a new VarChar(12) SqlParameter to carry its value. The condition starts with
                    ' the Equal operand.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
                    ' Registration happens inside the getter, at creation, before the caller has
                    ' assigned any value to the returned parameter.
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

            Public ReadOnly Property ID() As WhereParameter
                Get
                    ' Same pattern for the ID column, whose parameter is created as SqlDbType.Int.
                    ' Each read of TearOff.ID adds another ID condition.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ID, Parameters.ID, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CCOSTOS() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property REFERENCIA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DESCRIPCION() As WhereParameter
                Get
                    ' DESCRIPCION conditions carry a VarChar(40) parameter. This is the longest
                    ' text column in Parameters.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CANTIDAD() As WhereParameter
                Get
                    ' CANTIDAD conditions carry a Decimal parameter with size 0 and no precision
                    ' or scale set here.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property VALOR() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TARIFAIVA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA, WhereParameter.Operand.Equal)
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

            Public ReadOnly Property PENDIENTE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PENDIENTE, Parameters.PENDIENTE, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property SALDOACTUAL() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.SALDOACTUAL, Parameters.SALDOACTUAL, WhereParameter.Operand.Equal)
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

            Public ReadOnly Property DESCUENTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CENTROCOSTOS() As WhereParameter
                Get
                    ' Last of the fifteen factory getters. A new column added to the table needs a
                    ' getter here, a cached property and field in WhereClause, a line in
                    ' WhereClauseReset, and the matching entries in the aggregate clause,
                    ' Parameters, ColumnNames and PropertyNames.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CENTROCOSTOS, Parameters.CENTROCOSTOS, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back-reference to the owning clause, set once in the constructor and never changed.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' Returns the same WhereParameter on every read until WhereClauseReset runs. The first
        ''' read goes through TearOff.NUMERO, which creates and registers the condition, and later
        ''' reads reuse the cached field. For example, reading Where.NUMERO three times adds one
        ''' condition to Query, while reading Where.TearOff.NUMERO three times adds three.
        ''' </summary>
        Public ReadOnly Property NUMERO() As WhereParameter 
            Get
                If _NUMERO_W Is Nothing Then
                    _NUMERO_W = TearOff.NUMERO
                End If
                Return _NUMERO_W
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
        ''' Key filter. Like every cached column property, it registers its condition on the first
        ''' read only, so checking it several times does not multiply ID conditions.
        ''' </summary>
        Public ReadOnly Property ID() As WhereParameter 
            Get
                If _ID_W Is Nothing Then
                    _ID_W = TearOff.ID
                End If
                Return _ID_W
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

        Public ReadOnly Property CANTIDAD() As WhereParameter 
            Get
                If _CANTIDAD_W Is Nothing Then
                    _CANTIDAD_W = TearOff.CANTIDAD
                End If
                Return _CANTIDAD_W
            End Get
        End Property

        ''' <summary>
        ''' VALOR follows the same create-once rule. After WhereClauseReset, the next read creates
        ''' and registers a new condition rather than returning the old one.
        ''' </summary>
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

        Public ReadOnly Property UNIDADMEDIDA() As WhereParameter 
            Get
                If _UNIDADMEDIDA_W Is Nothing Then
                    _UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
                End If
                Return _UNIDADMEDIDA_W
            End Get
        End Property

        Public ReadOnly Property PENDIENTE() As WhereParameter 
            Get
                If _PENDIENTE_W Is Nothing Then
                    _PENDIENTE_W = TearOff.PENDIENTE
                End If
                Return _PENDIENTE_W
            End Get
        End Property

        Public ReadOnly Property SALDOACTUAL() As WhereParameter 
            Get
                If _SALDOACTUAL_W Is Nothing Then
                    _SALDOACTUAL_W = TearOff.SALDOACTUAL
                End If
                Return _SALDOACTUAL_W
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

        Public ReadOnly Property DESCUENTO() As WhereParameter 
            Get
                If _DESCUENTO_W Is Nothing Then
                    _DESCUENTO_W = TearOff.DESCUENTO
                End If
                Return _DESCUENTO_W
            End Get
        End Property

        ''' <summary>
        ''' Last cached column property. Its field must also be cleared in WhereClauseReset, or a
        ''' reset would leave it pointing at a condition that Query no longer holds.
        ''' </summary>
        Public ReadOnly Property CENTROCOSTOS() As WhereParameter 
            Get
                If _CENTROCOSTOS_W Is Nothing Then
                    _CENTROCOSTOS_W = TearOff.CENTROCOSTOS
                End If
                Return _CENTROCOSTOS_W
            End Get
        End Property

	''' <summary>
	''' Cache slots for the per-column conditions. Nothing means the column has no cached condition
	''' yet, so the next read of that property creates and registers one.
	''' </summary>
	Private _NUMERO_W As WhereParameter = Nothing
	Private _ANULADO_W As WhereParameter = Nothing
	Private _ID_W As WhereParameter = Nothing
	Private _CCOSTOS_W As WhereParameter = Nothing
	Private _REFERENCIA_W As WhereParameter = Nothing
	Private _DESCRIPCION_W As WhereParameter = Nothing
	Private _CANTIDAD_W As WhereParameter = Nothing
	Private _VALOR_W As WhereParameter = Nothing
	Private _TARIFAIVA_W As WhereParameter = Nothing
	Private _UNIDADMEDIDA_W As WhereParameter = Nothing
	Private _PENDIENTE_W As WhereParameter = Nothing
	Private _SALDOACTUAL_W As WhereParameter = Nothing
	Private _ENSAMBLADO_W As WhereParameter = Nothing
	Private _DESCUENTO_W As WhereParameter = Nothing
	Private _CENTROCOSTOS_W As WhereParameter = Nothing

	''' <summary>
	''' Clears all fifteen caches and then empties the where list on Query, so the cached fields and
	''' the query stay in step. Clearing only the caches would leave the old conditions in the
	''' query, and the next property read would add a second condition for the same column. Flushing
	''' only the query would leave cached parameters that are no longer in it.
	''' </summary>
	Public Sub WhereClauseReset()

		_NUMERO_W = Nothing
		_ANULADO_W = Nothing
		_ID_W = Nothing
		_CCOSTOS_W = Nothing
		_REFERENCIA_W = Nothing
		_DESCRIPCION_W = Nothing
		_CANTIDAD_W = Nothing
		_VALOR_W = Nothing
		_TARIFAIVA_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_PENDIENTE_W = Nothing
		_SALDOACTUAL_W = Nothing
		_ENSAMBLADO_W = Nothing
		_DESCUENTO_W = Nothing
		_CENTROCOSTOS_W = Nothing
			' Flushing the query also removes conditions added through TearOff. No cache field
			' tracks those, so this call is the only step here that can remove them.
			Me._entity.Query.FlushWhereParameters()

	End Sub
	
	''' <summary>
	''' The owner passed to the constructor. The TearOff factory reaches the entity's Query through
	''' this field.
	''' </summary>
	Private _entity As BusinessEntity
	''' <summary>
	''' Stays Nothing until TearOff is first read.
	''' </summary>
	Private _tearOff As TearOffWhereParameter
    End Class	

    ''' <summary>
    ''' Builds the WhereClause on first read, with this entity as owner. FlushData sets the field
    ''' back to Nothing, so the first read after a flush gets a fresh clause with empty caches.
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
    ''' Nothing until Where is read; reset by FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates. Each AggregateParameter is built from a column name and
    ''' a new SqlParameter for that column. It is registered through Query.AddAggregateParameter as
    ''' soon as it is created, with the same cached and tear-off access paths.
    ''' </summary>
    Public Class AggregateClause

		''' <summary>
		''' Stores the entity whose Query collects the aggregate parameters this clause creates.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Lazily created factory shared by all cached aggregate properties of this clause.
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
			''' Factory that creates and registers a new AggregateParameter on every property read.
			''' Reading one property twice therefore adds two aggregate entries for the same column.
			''' </summary>
			Public class TearOffAggregateParameter

				''' <summary>
				''' Keeps the parent clause so the getters can reach the entity's Query through its
				''' private _entity field.
				''' </summary>
				Public Sub New(ByVal clause As AggregateClause)
					Me._clause = clause
				End Sub
		
#Region "AggregateParameter TearOff's"
				Public ReadOnly Property NUMERO() As AggregateParameter
					Get
						' Unlike the where factory there is no operand argument. The aggregate
						' parameter receives only the column name and a fresh SqlParameter built
						' for that column.
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
						' Registered at creation, before the caller configures the returned
						' parameter in any way.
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

				Public ReadOnly Property ID() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ID, Parameters.ID)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property CCOSTOS() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property REFERENCIA() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property DESCRIPCION() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property CANTIDAD() As AggregateParameter
					Get
						' CANTIDAD aggregates carry a Decimal parameter, matching the Decimal type
						' of the typed CANTIDAD property.
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property VALOR() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property TARIFAIVA() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA)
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

				Public ReadOnly Property PENDIENTE() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PENDIENTE, Parameters.PENDIENTE)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property SALDOACTUAL() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SALDOACTUAL, Parameters.SALDOACTUAL)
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

				Public ReadOnly Property DESCUENTO() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property CENTROCOSTOS() As AggregateParameter
					Get
						' Last factory getter; the cached CENTROCOSTOS property below depends on
						' it for its first read.
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CENTROCOSTOS, Parameters.CENTROCOSTOS)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property


#End Region	

				''' <summary>
				''' Back-reference to the owning aggregate clause, set once in the constructor.
				''' </summary>
				Private _clause as AggregateClause
			End Class		
#End Region	

		''' <summary>
		''' Cached counterpart of TearOff.NUMERO: it is created and registered on the first read,
		''' then reused until AggregateClauseReset. Repeated reads of Aggregate.NUMERO therefore
		''' refer to a single aggregate entry in the query.
		''' </summary>
		Public ReadOnly Property NUMERO() As AggregateParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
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

		Public ReadOnly Property ID() As AggregateParameter 
			Get
				If _ID_W Is Nothing Then
					_ID_W = TearOff.ID
				End If
				Return _ID_W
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

		''' <summary>
		''' Same create-once rule for CANTIDAD. A second aggregate on this column needs
		''' Aggregate.TearOff.CANTIDAD instead.
		''' </summary>
		Public ReadOnly Property CANTIDAD() As AggregateParameter 
			Get
				If _CANTIDAD_W Is Nothing Then
					_CANTIDAD_W = TearOff.CANTIDAD
				End If
				Return _CANTIDAD_W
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

		Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter 
			Get
				If _UNIDADMEDIDA_W Is Nothing Then
					_UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
				End If
				Return _UNIDADMEDIDA_W
			End Get
		End Property

		Public ReadOnly Property PENDIENTE() As AggregateParameter 
			Get
				If _PENDIENTE_W Is Nothing Then
					_PENDIENTE_W = TearOff.PENDIENTE
				End If
				Return _PENDIENTE_W
			End Get
		End Property

		Public ReadOnly Property SALDOACTUAL() As AggregateParameter 
			Get
				If _SALDOACTUAL_W Is Nothing Then
					_SALDOACTUAL_W = TearOff.SALDOACTUAL
				End If
				Return _SALDOACTUAL_W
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
		''' Last cached aggregate property. Its field is cleared in AggregateClauseReset along with
		''' the other fourteen.
		''' </summary>
		Public ReadOnly Property CENTROCOSTOS() As AggregateParameter 
			Get
				If _CENTROCOSTOS_W Is Nothing Then
					_CENTROCOSTOS_W = TearOff.CENTROCOSTOS
				End If
				Return _CENTROCOSTOS_W
			End Get
		End Property

	''' <summary>
	''' Per-column aggregate caches. Nothing means the next read of that column's property will
	''' create and register a new aggregate parameter.
	''' </summary>
	Private _NUMERO_W As AggregateParameter = Nothing
	Private _ANULADO_W As AggregateParameter = Nothing
	Private _ID_W As AggregateParameter = Nothing
	Private _CCOSTOS_W As AggregateParameter = Nothing
	Private _REFERENCIA_W As AggregateParameter = Nothing
	Private _DESCRIPCION_W As AggregateParameter = Nothing
	Private _CANTIDAD_W As AggregateParameter = Nothing
	Private _VALOR_W As AggregateParameter = Nothing
	Private _TARIFAIVA_W As AggregateParameter = Nothing
	Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
	Private _PENDIENTE_W As AggregateParameter = Nothing
	Private _SALDOACTUAL_W As AggregateParameter = Nothing
	Private _ENSAMBLADO_W As AggregateParameter = Nothing
	Private _DESCUENTO_W As AggregateParameter = Nothing
	Private _CENTROCOSTOS_W As AggregateParameter = Nothing

		''' <summary>
		''' Same two-step reset as WhereClauseReset, applied to aggregates: the caches are cleared
		''' first, and then the query's aggregate list is flushed, so neither side keeps entries the
		''' other has dropped.
		''' </summary>
		Public Sub AggregateClauseReset()

		_NUMERO_W = Nothing
		_ANULADO_W = Nothing
		_ID_W = Nothing
		_CCOSTOS_W = Nothing
		_REFERENCIA_W = Nothing
		_DESCRIPCION_W = Nothing
		_CANTIDAD_W = Nothing
		_VALOR_W = Nothing
		_TARIFAIVA_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_PENDIENTE_W = Nothing
		_SALDOACTUAL_W = Nothing
		_ENSAMBLADO_W = Nothing
		_DESCUENTO_W = Nothing
		_CENTROCOSTOS_W = Nothing
			' Also removes aggregate parameters created through TearOff, which no cache field
			' tracks.
			Me._entity.Query.FlushAggregateParameters()

	End Sub

#Region "Private Members"
		''' <summary>
		''' The owning entity, whose Query receives every aggregate parameter.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' Nothing until TearOff is first read.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter
#End Region	

    End Class


    ''' <summary>
    ''' Builds the AggregateClause on first read. FlushData resets the field, so the first read
    ''' after a flush starts with empty caches.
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
    ''' Nothing until Aggregate is read; reset by FlushData.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
#End Region	

#Region "Constructors"
    ''' <summary>
    ''' QuerySource and MappingName are both set to the table name. The stored procedure names below
    ''' are built separately, so a table rename means changing these two strings and every procedure
    ''' name in the file.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "TBLDETALLESSALIDASESPECIALES"
        Me.MappingName = "TBLDETALLESSALIDASESPECIALES"
    End Sub

#End Region	

    ''' <summary>
    ''' Only delegates to the base. No column gets a default here, so a new row holds whatever the
    ''' base gives it until the caller assigns values.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
        
    End Sub
	
    ''' <summary>
    ''' Drops both clause objects before the base flush, so the next read of Where or Aggregate
    ''' creates new clauses. The old clauses still hold cached parameters built before the flush.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing		
        MyBase.FlushData()
    End Sub
		
#Region "Private Methods"	
    ''' <summary>
    ''' Adds one fresh SqlParameter per column, with SourceColumn naming the row's column and
    ''' SourceVersion set to Current. When the command runs for a row, each parameter takes that
    ''' row's current value. Insert and update both use this method, so both send every column.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlClient.SqlCommand)
        
        Dim p As SqlClient.SqlParameter
        ' Add returns the parameter it was given, which is why p can be configured right after the
        ' call.
        p = cmd.Parameters.Add(Parameters.NUMERO)
        p.SourceColumn = ColumnNames.NUMERO
        ' Current picks the row's latest value, including edits not yet accepted, rather than the
        ' value as first loaded.
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ANULADO)
        p.SourceColumn = ColumnNames.ANULADO
        p.SourceVersion = DataRowVersion.Current

        ' ID is added here like any other column. GetInsertCommand then switches this one
        ' parameter to Output, while the update command leaves it as input.
        p = cmd.Parameters.Add(Parameters.ID)
        p.SourceColumn = ColumnNames.ID
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CCOSTOS)
        p.SourceColumn = ColumnNames.CCOSTOS
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.REFERENCIA)
        p.SourceColumn = ColumnNames.REFERENCIA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DESCRIPCION)
        p.SourceColumn = ColumnNames.DESCRIPCION
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CANTIDAD)
        p.SourceColumn = ColumnNames.CANTIDAD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.VALOR)
        p.SourceColumn = ColumnNames.VALOR
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TARIFAIVA)
        p.SourceColumn = ColumnNames.TARIFAIVA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
        p.SourceColumn = ColumnNames.UNIDADMEDIDA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.PENDIENTE)
        p.SourceColumn = ColumnNames.PENDIENTE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.SALDOACTUAL)
        p.SourceColumn = ColumnNames.SALDOACTUAL
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
        p.SourceColumn = ColumnNames.ENSAMBLADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DESCUENTO)
        p.SourceColumn = ColumnNames.DESCUENTO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CENTROCOSTOS)
        p.SourceColumn = ColumnNames.CENTROCOSTOS
        p.SourceVersion = DataRowVersion.Current

    End Sub
	
    ''' <summary>
    ''' Insert command: a stored procedure call carrying all fifteen column parameters, with ID
    ''' turned into an output parameter.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
    
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        ' The procedure name is the SchemaStoredProcedure prefix followed by the fixed procedure
        ' name, with the whole text wrapped in square brackets.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESSALIDASESPECIALESInsert]"
        
    
        Me.CreateParameters(cmd)
        
        Dim p As SqlClient.SqlParameter
        ' Looks the parameter up by name. Parameters.ID builds a new SqlParameter only so its
        ' ParameterName, "@ID", can be read, and that name must match the one CreateParameters
        ' used.
        p = cmd.Parameters(Parameters.ID.ParameterName)
        ' With Output direction no ID value is sent in. The procedure's @ID value comes back
        ' through this parameter, and its SourceColumn ties that value to the row's ID column.
        p.Direction = ParameterDirection.Output
        
        Return cmd
    
    End Function
	
    ''' <summary>
    ''' Update command: every column is sent as input with its Current value. Which columns the
    ''' procedure uses to find the row is decided by the procedure, not here.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
    
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESSALIDASESPECIALESUpdate]"
        
    
        Me.CreateParameters(cmd)
    
        Return cmd
    
    End Function
	
    Protected Overrides Function GetDeleteCommand() As IDbCommand
    
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESSALIDASESPECIALESDelete]"
        
    
        Dim p As SqlClient.SqlParameter
        ' Built directly rather than through CreateParameters, so changes made there do not affect
        ' the delete command.
        p = cmd.Parameters.Add(Parameters.ID)
        p.SourceColumn = ColumnNames.ID
        p.SourceVersion = DataRowVersion.Current

        Return cmd
    
    End Function	
	
#End Region	

#Region "Persistence"
    ''' <summary>
    ''' Passes Nothing as the parameter list, so the LoadAll procedure is called with no arguments.
    ''' The Boolean result is whatever LoadFromSql returns.
    ''' </summary>
    Public Function LoadAll() As Boolean
    
        Dim params As ListDictionary = Nothing
        
    
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESSALIDASESPECIALESLoadAll]", params, CommandType.StoredProcedure)
        
    End Function

    ''' <summary>
    ''' Loads the row or rows that the LoadByPrimaryKey procedure returns for the given ID.
    ''' Overridable, so a derived class can change how a single row is loaded.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal ID As Integer) As Boolean
        Dim params As ListDictionary = New ListDictionary()
        ' The ListDictionary is keyed by a new @ID SqlParameter, with the ID as its value, so
        ' LoadFromSql receives both the parameter shape and the value to bind.
        params.Add(_TBLDETALLESSALIDASESPECIALES.Parameters.ID, ID)
    
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESSALIDASESPECIALESLoadByPrimaryKey]", params, CommandType.StoredProcedure)

    End Function

#End Region	

#Region "Properties"
		''' <summary>
		''' Typed accessors read and write the current row through the base's per-type helpers,
		''' keyed by ColumnNames. Each .NET type matches its Parameters entry; for example, NUMERO
		''' is a String for a VarChar(12) parameter.
		''' </summary>
		Public overridable property NUMERO As string
			Get
				Return MyBase.GetString(ColumnNames.NUMERO)
			End Get
			Set(Value As string)
				MyBase.SetString(ColumnNames.NUMERO, Value)
			End Set
		End Property

		''' <summary>
		''' ANULADO is handled as an Integer, matching its SqlDbType.Int parameter.
		''' </summary>
		Public overridable property ANULADO As integer
			Get
				Return MyBase.GetInteger(ColumnNames.ANULADO)
			End Get
			Set(Value As integer)
				MyBase.SetInteger(ColumnNames.ANULADO, Value)
			End Set
		End Property

		Public overridable property ID As integer
			Get
				Return MyBase.GetInteger(ColumnNames.ID)
			End Get
			Set(Value As integer)
				MyBase.SetInteger(ColumnNames.ID, Value)
			End Set
		End Property

		Public overridable property CCOSTOS As string
			Get
				Return MyBase.GetString(ColumnNames.CCOSTOS)
			End Get
			Set(Value As string)
				MyBase.SetString(ColumnNames.CCOSTOS, Value)
			End Set
		End Property

		Public overridable property REFERENCIA As string
			Get
				Return MyBase.GetString(ColumnNames.REFERENCIA)
			End Get
			Set(Value As string)
				MyBase.SetString(ColumnNames.REFERENCIA, Value)
			End Set
		End Property

		Public overridable property DESCRIPCION As string
			Get
				Return MyBase.GetString(ColumnNames.DESCRIPCION)
			End Get
			Set(Value As string)
				MyBase.SetString(ColumnNames.DESCRIPCION, Value)
			End Set
		End Property

		''' <summary>
		''' CANTIDAD is a Decimal, as are VALOR, TARIFAIVA, PENDIENTE, SALDOACTUAL and DESCUENTO
		''' below.
		''' </summary>
		Public overridable property CANTIDAD As decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.CANTIDAD)
			End Get
			Set(Value As decimal)
				MyBase.SetDecimal(ColumnNames.CANTIDAD, Value)
			End Set
		End Property

		Public overridable property VALOR As decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VALOR)
			End Get
			Set(Value As decimal)
				MyBase.SetDecimal(ColumnNames.VALOR, Value)
			End Set
		End Property

		Public overridable property TARIFAIVA As decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.TARIFAIVA)
			End Get
			Set(Value As decimal)
				MyBase.SetDecimal(ColumnNames.TARIFAIVA, Value)
			End Set
		End Property

		Public overridable property UNIDADMEDIDA As string
			Get
				Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
			End Get
			Set(Value As string)
				MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
			End Set
		End Property

		Public overridable property PENDIENTE As decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.PENDIENTE)
			End Get
			Set(Value As decimal)
				MyBase.SetDecimal(ColumnNames.PENDIENTE, Value)
			End Set
		End Property

		Public overridable property SALDOACTUAL As decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.SALDOACTUAL)
			End Get
			Set(Value As decimal)
				MyBase.SetDecimal(ColumnNames.SALDOACTUAL, Value)
			End Set
		End Property

		''' <summary>
		''' ENSAMBLADO is the third Integer column, alongside ANULADO and ID.
		''' </summary>
		Public overridable property ENSAMBLADO As integer
			Get
				Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
			End Get
			Set(Value As integer)
				MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
			End Set
		End Property

		Public overridable property DESCUENTO As decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.DESCUENTO)
			End Get
			Set(Value As decimal)
				MyBase.SetDecimal(ColumnNames.DESCUENTO, Value)
			End Set
		End Property

		''' <summary>
		''' CENTROCOSTOS is a String backed by a Char(10) parameter, the shortest text column here.
		''' </summary>
		Public overridable property CENTROCOSTOS As string
			Get
				Return MyBase.GetString(ColumnNames.CENTROCOSTOS)
			End Get
			Set(Value As string)
				MyBase.SetString(ColumnNames.CENTROCOSTOS, Value)
			End Set
		End Property


#End Region	

#Region "String Properties"

		''' <summary>
		''' Text view of NUMERO. A null column reads as String.Empty, so callers using this property
		''' never see Nothing from a null column. Use IsColumnNull to tell a null from a stored
		''' empty value.
		''' </summary>
		Public Overridable Property s_NUMERO As String
			Get
				If Me.IsColumnNull(ColumnNames.NUMERO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NUMERO)
				End If
			End Get
			Set(Value As String)
				' VB string equality treats Nothing as equal to String.Empty, so assigning either
				' "" or Nothing sets the column to null instead of storing text.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NUMERO)
				Else
					' Any other text goes through the base's SetStringAsString, and the result is
					' written through the typed NUMERO property. An override of NUMERO therefore
					' also sees writes made through s_NUMERO.
					Me.NUMERO = MyBase.SetStringAsString(ColumnNames.NUMERO, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null rule for an integer column. For example, assigning "" makes ANULADO null,
		''' while assigning "1" passes through SetIntegerAsString before the typed ANULADO setter
		''' stores the result.
		''' </summary>
		Public Overridable Property s_ANULADO As String
			Get
				If Me.IsColumnNull(ColumnNames.ANULADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ANULADO)
				Else
					Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Setting s_ID to "" makes the key column null, exactly as for any other column; nothing
		''' here treats the key specially.
		''' </summary>
		Public Overridable Property s_ID As String
			Get
				If Me.IsColumnNull(ColumnNames.ID) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ID)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ID)
				Else
					Me.ID = MyBase.SetIntegerAsString(ColumnNames.ID, value)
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
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CCOSTOS)
				Else
					Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, value)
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
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.REFERENCIA)
				Else
					Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, value)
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
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DESCRIPCION)
				Else
					Me.DESCRIPCION = MyBase.SetStringAsString(ColumnNames.DESCRIPCION, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text view. Reading goes through GetDecimalAsString, and writing non-empty text
		''' goes through SetDecimalAsString and then the typed CANTIDAD setter.
		''' </summary>
		Public Overridable Property s_CANTIDAD As String
			Get
				If Me.IsColumnNull(ColumnNames.CANTIDAD) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.CANTIDAD)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CANTIDAD)
				Else
					Me.CANTIDAD = MyBase.SetDecimalAsString(ColumnNames.CANTIDAD, value)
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
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VALOR)
				Else
					Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, value)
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
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TARIFAIVA)
				Else
					Me.TARIFAIVA = MyBase.SetDecimalAsString(ColumnNames.TARIFAIVA, value)
				End If
			End Set
		End Property

		''' <summary>
		''' UNIDADMEDIDA is a text column, so both directions use the base's string helpers, with
		''' the same empty-means-null rule.
		''' </summary>
		Public Overridable Property s_UNIDADMEDIDA As String
			Get
				If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.UNIDADMEDIDA)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
				Else
					Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, value)
				End If
			End Set
		End Property

		Public Overridable Property s_PENDIENTE As String
			Get
				If Me.IsColumnNull(ColumnNames.PENDIENTE) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.PENDIENTE)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.PENDIENTE)
				Else
					Me.PENDIENTE = MyBase.SetDecimalAsString(ColumnNames.PENDIENTE, value)
				End If
			End Set
		End Property

		Public Overridable Property s_SALDOACTUAL As String
			Get
				If Me.IsColumnNull(ColumnNames.SALDOACTUAL) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.SALDOACTUAL)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.SALDOACTUAL)
				Else
					Me.SALDOACTUAL = MyBase.SetDecimalAsString(ColumnNames.SALDOACTUAL, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer text view of ENSAMBLADO, using GetIntegerAsString and SetIntegerAsString around
		''' the same null rule.
		''' </summary>
		Public Overridable Property s_ENSAMBLADO As String
			Get
				If Me.IsColumnNull(ColumnNames.ENSAMBLADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ENSAMBLADO)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ENSAMBLADO)
				Else
					Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, value)
				End If
			End Set
		End Property

		Public Overridable Property s_DESCUENTO As String
			Get
				If Me.IsColumnNull(ColumnNames.DESCUENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DESCUENTO)
				Else
					Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Last string property. Like every s_ property, an empty or Nothing assignment nulls the
		''' column rather than storing an empty value.
		''' </summary>
		Public Overridable Property s_CENTROCOSTOS As String
			Get
				If Me.IsColumnNull(ColumnNames.CENTROCOSTOS) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CENTROCOSTOS)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CENTROCOSTOS)
				Else
					Me.CENTROCOSTOS = MyBase.SetStringAsString(ColumnNames.CENTROCOSTOS, value)
				End If
			End Set
		End Property


#End Region	

#Region "Parameters"
    ''' <summary>
    ''' Each getter returns a new SqlParameter, never a shared one, so every command and every where
    ''' or aggregate parameter gets its own instance. ADO.NET does not allow one SqlParameter to
    ''' belong to two parameter collections at once.
    ''' </summary>
    Protected class Parameters 
        
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				' For the text types the size argument is the maximum length in characters. For
				' Int and Decimal entries the size passed is 0.
				Return New SqlParameter("@NUMERO", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property ANULADO As SqlParameter
			Get
				Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property ID As SqlParameter
			Get
				Return New SqlParameter("@ID", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CCOSTOS As SqlParameter
			Get
				' Declared as fixed-length Char rather than VarChar, as are REFERENCIA,
				' UNIDADMEDIDA and CENTROCOSTOS.
				Return New SqlParameter("@CCOSTOS", SqlDbType.Char, 20)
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

		Public Shared ReadOnly Property CANTIDAD As SqlParameter
			Get
				' Decimal parameters set no precision or scale here.
				Return New SqlParameter("@CANTIDAD", SqlDbType.Decimal, 0)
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

		Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
			Get
				Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
			End Get
		End Property

		Public Shared ReadOnly Property PENDIENTE As SqlParameter
			Get
				Return New SqlParameter("@PENDIENTE", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property SALDOACTUAL As SqlParameter
			Get
				Return New SqlParameter("@SALDOACTUAL", SqlDbType.Decimal, 0)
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

		Public Shared ReadOnly Property CENTROCOSTOS As SqlParameter
			Get
				Return New SqlParameter("@CENTROCOSTOS", SqlDbType.Char, 10)
			End Get
		End Property

	End Class	
#End Region	

#Region "Columns Struct"
	''' <summary>
	''' Database column names. Each constant is the key used by the row accessors, the SourceColumn
	''' bindings and the where and aggregate parameters, so the values must match the table's column
	''' names.
	''' </summary>
	Public class ColumnNames
		
        Public Const NUMERO As String = "NUMERO"
        Public Const ANULADO As String = "ANULADO"
        Public Const ID As String = "ID"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const VALOR As String = "VALOR"
        Public Const TARIFAIVA As String = "TARIFAIVA"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const PENDIENTE As String = "PENDIENTE"
        Public Const SALDOACTUAL As String = "SALDOACTUAL"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"
        Public Const DESCUENTO As String = "DESCUENTO"
        Public Const CENTROCOSTOS As String = "CENTROCOSTOS"

		''' <summary>
		''' Builds a shared Hashtable on the first call and only reads it afterwards. A column name
		''' not in the table returns Nothing, because a Hashtable indexer gives Nothing for a
		''' missing key. Default Hashtable keys are case-sensitive, so "numero" also returns
		''' Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(NUMERO) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.NUMERO
				ht(ANULADO) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.ANULADO
				ht(ID) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.ID
				ht(CCOSTOS) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.CCOSTOS
				ht(REFERENCIA) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.REFERENCIA
				ht(DESCRIPCION) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.DESCRIPCION
				ht(CANTIDAD) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.CANTIDAD
				ht(VALOR) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.VALOR
				ht(TARIFAIVA) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.TARIFAIVA
				ht(UNIDADMEDIDA) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.UNIDADMEDIDA
				ht(PENDIENTE) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.PENDIENTE
				ht(SALDOACTUAL) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.SALDOACTUAL
				ht(ENSAMBLADO) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.ENSAMBLADO
				ht(DESCUENTO) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.DESCUENTO
				ht(CENTROCOSTOS) = _TBLDETALLESSALIDASESPECIALES.PropertyNames.CENTROCOSTOS

			End If
			
			' Here each column maps to the property with the same text; for example, "VALOR" gives
			' "VALOR".
			Return CType(ht(columnName), String) 
			
		End Function

		''' <summary>
		''' Shared by all instances. It is Nothing until the first lookup.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
#End Region	
	
#Region "PropertyNames Struct"
	''' <summary>
	''' Names of the typed properties. Each currently equals its column name, and ToColumnName maps
	''' them back to the columns.
	''' </summary>
	Public class PropertyNames
		
        Public Const NUMERO As String = "NUMERO"
        Public Const ANULADO As String = "ANULADO"
        Public Const ID As String = "ID"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const VALOR As String = "VALOR"
        Public Const TARIFAIVA As String = "TARIFAIVA"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const PENDIENTE As String = "PENDIENTE"
        Public Const SALDOACTUAL As String = "SALDOACTUAL"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"
        Public Const DESCUENTO As String = "DESCUENTO"
        Public Const CENTROCOSTOS As String = "CENTROCOSTOS"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName, built lazily the same way. An unknown or
		''' differently cased property name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
					ht(NUMERO) =  ColumnNames.NUMERO
					ht(ANULADO) =  ColumnNames.ANULADO
					ht(ID) =  ColumnNames.ID
					ht(CCOSTOS) =  ColumnNames.CCOSTOS
					ht(REFERENCIA) =  ColumnNames.REFERENCIA
					ht(DESCRIPCION) =  ColumnNames.DESCRIPCION
					ht(CANTIDAD) =  ColumnNames.CANTIDAD
					ht(VALOR) =  ColumnNames.VALOR
					ht(TARIFAIVA) =  ColumnNames.TARIFAIVA
					ht(UNIDADMEDIDA) =  ColumnNames.UNIDADMEDIDA
					ht(PENDIENTE) =  ColumnNames.PENDIENTE
					ht(SALDOACTUAL) =  ColumnNames.SALDOACTUAL
					ht(ENSAMBLADO) =  ColumnNames.ENSAMBLADO
					ht(DESCUENTO) =  ColumnNames.DESCUENTO
					ht(CENTROCOSTOS) =  ColumnNames.CENTROCOSTOS

			End If
			
			' CType on a missing entry yields Nothing rather than throwing, so callers must check
			' the result before using it as a column name.
			Return CType(ht(propertyName), String) 
			
		End Function

		''' <summary>
		''' Separate from the ColumnNames table. Each nested class fills and keeps its own map.
		''' </summary>
		Shared Private ht As Hashtable = Nothing

	End Class
	
#End Region	

#Region "StringPropertyNames Struct"
    ''' <summary>
    ''' Names of the s_ string properties, each being the typed property name with an s_ prefix, for
    ''' code that refers to properties by name. Nothing in this class maps these names back to
    ''' columns.
    ''' </summary>
    Public class StringPropertyNames
        
            Public Const NUMERO As String = "s_NUMERO"
            Public Const ANULADO As String = "s_ANULADO"
            Public Const ID As String = "s_ID"
            Public Const CCOSTOS As String = "s_CCOSTOS"
            Public Const REFERENCIA As String = "s_REFERENCIA"
            Public Const DESCRIPCION As String = "s_DESCRIPCION"
            Public Const CANTIDAD As String = "s_CANTIDAD"
            Public Const VALOR As String = "s_VALOR"
            Public Const TARIFAIVA As String = "s_TARIFAIVA"
            Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
            Public Const PENDIENTE As String = "s_PENDIENTE"
            Public Const SALDOACTUAL As String = "s_SALDOACTUAL"
            Public Const ENSAMBLADO As String = "s_ENSAMBLADO"
            Public Const DESCUENTO As String = "s_DESCUENTO"
            Public Const CENTROCOSTOS As String = "s_CENTROCOSTOS"


    End Class
#End Region		
	
End Class
