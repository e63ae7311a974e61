' Maps rows of the ordenesconfeccion_encabezado table onto a dOOdads SqlClientEntity. Rows are
' loaded through the LoadAll and LoadByPrimaryKey stored procedures, and saved through insert,
' update and delete commands whose parameters are bound by SourceColumn to the entity's columns.
' Each of the 23 columns appears in several parallel forms that must stay in step: a ColumnNames
' constant, a PropertyNames constant, a typed property, an s_ string property, a Parameters
' factory, a CreateParameters entry, and where and aggregate accessors. The Where and Aggregate
' helpers are created lazily per entity, cache one parameter per column, and register it with the
' base Query on first use. FlushData drops both helpers so that later filters start empty.
#Region "Using directives"
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Cannot be created directly because it is MustInherit; a subclass supplies the concrete entity,
''' while SqlClientEntity supplies row storage, the Query object, LoadFromSql and the save pipeline
''' that calls the three Get...Command overrides below.
''' </summary>
Public MustInherit Class _ordenesconfeccion_encabezado
	Inherits SqlClientEntity

	''' <summary>
	''' Both names are set to the same table, so the dynamic Query and the column mapping of the
	''' base class work against ordenesconfeccion_encabezado; a subclass constructor runs after
	''' these assignments and may change them.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "ordenesconfeccion_encabezado"
		Me.MappingName = "ordenesconfeccion_encabezado"
	End Sub

	''' <summary>
	''' Only forwards to the base, which adds a new empty row; it exists as an Overridable hook
	''' point for subclasses.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' The cached Where and Aggregate helpers hold parameters registered with the old Query;
	''' dropping them here makes the next access to Where or Aggregate build fresh helpers instead
	''' of handing back stale cached parameters.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		' Runs after the clause fields are cleared, so the base can discard its data while no
		' helper still points at old state.
		MyBase.FlushData()
	End Sub

	''' <summary>
	''' Loads every row through the LoadAll stored procedure; the Boolean is passed straight back
	''' from LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean

		' A Nothing list means the stored procedure is called with no parameters at all.
		Dim paramList As ListDictionary = Nothing

		' SchemaStoredProcedure is concatenated inside the brackets, so the prefix and the
		' procedure name together form one bracketed name; the same pattern is used for all five
		' procedures in this class.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesconfeccion_encabezadoLoadAll]", paramList, CommandType.StoredProcedure)

	End Function

	''' <summary>
	''' Loads the single row whose Numero matches. Overridable, so a subclass may change how the key
	''' lookup is done; the result is whatever LoadFromSql returns.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		Dim paramList As ListDictionary = New ListDictionary
		' Each entry pairs a freshly built parameter definition (@Numero, Char 12) with the value
		' to send, so the key travels as a typed SQL parameter rather than as text spliced into
		' the command.
		paramList.Add(_ordenesconfeccion_encabezado.Parameters.Numero, Numero)

		' Uses the same bracketed-name pattern as LoadAll, but with the key list, to run the
		' LoadByPrimaryKey procedure.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesconfeccion_encabezadoLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

	End Function

	#Region "Where Clause"
    ''' <summary>
    ''' Builds the filter for the entity's dynamic Query. Each column property hands out one cached
    ''' WhereParameter, which is registered with the query the first time it is read, so reading
    ''' Where.Nit twice still adds only one condition.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' The tear-off object is created once per clause and holds no state except the back
        ''' reference, so WhereClauseReset can leave it in place.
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
        ''' Unlike the cached properties of WhereClause, every read of a property here builds and
        ''' registers a new condition. This lets a caller put two conditions on the same column, for
        ''' example two on Fecha to form a range.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
			''' <summary>
			''' Reading this property has a side effect: the new condition is added to the query at
			''' once, before the caller has set any value on it.
			''' </summary>
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Equal is only the starting operand; the returned object is what the caller
					' goes on to configure.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' The nested class reaches the private _entity field of its enclosing
					' WhereClause, which Visual Basic allows for nested types.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Same pattern as Numero: a new registered condition on every read.
			''' </summary>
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

			Public ReadOnly Property Proveedor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Proveedor, Parameters.Proveedor, WhereParameter.Operand.Equal)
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

			''' <summary>
			''' Same pattern; with the Equal operand on a DateTime column, a row matches only when
			''' the stored value, including its time part, equals the value given.
			''' </summary>
			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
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

			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BODEGAINSUMOS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGAINSUMOS, Parameters.BODEGAINSUMOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Anulado is an Int column; the condition compares it as an integer, not as text.
			''' </summary>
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

			Public ReadOnly Property Consumotela() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consumotela, Parameters.Consumotela, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Numeroliquidacion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numeroliquidacion, Parameters.Numeroliquidacion, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' This is the last column tear-off; a column added to the table needs a matching
			''' property here, in the cached list below, in WhereClauseReset and in the aggregate
			''' classes.
			''' </summary>
			Public ReadOnly Property Ordencompra() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ordencompra, Parameters.Ordencompra, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back reference to the owning clause, used to reach the entity whose Query receives
			''' each new condition.
			''' </summary>
			Private _clause as WhereClause
        End Class
        #End Region	

		''' <summary>
		''' The first read creates and registers the condition through TearOff; later reads return
		''' the same object, so changes made through it affect the one condition already in the
		''' query.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				' Nothing means either never read or cleared by WhereClauseReset; in both cases a
				' fresh condition is registered.
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		''' <summary>
		''' Same caching pattern as Numero, backed by _Tipoorden_W.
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

		Public ReadOnly Property Proveedor() As WhereParameter 
			Get
				If _Proveedor_W Is Nothing Then
					_Proveedor_W = TearOff.Proveedor
				End If
				Return _Proveedor_W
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

		''' <summary>
		''' Same caching pattern, backed by _BODEGA_W.
		''' </summary>
		Public ReadOnly Property BODEGA() As WhereParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		Public ReadOnly Property BODEGAINSUMOS() As WhereParameter 
			Get
				If _BODEGAINSUMOS_W Is Nothing Then
					_BODEGAINSUMOS_W = TearOff.BODEGAINSUMOS
				End If
				Return _BODEGAINSUMOS_W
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

		Public ReadOnly Property Consumotela() As WhereParameter 
			Get
				If _Consumotela_W Is Nothing Then
					_Consumotela_W = TearOff.Consumotela
				End If
				Return _Consumotela_W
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

		Public ReadOnly Property Numeroliquidacion() As WhereParameter 
			Get
				If _Numeroliquidacion_W Is Nothing Then
					_Numeroliquidacion_W = TearOff.Numeroliquidacion
				End If
				Return _Numeroliquidacion_W
			End Get
		End Property

		''' <summary>
		''' This is the last cached property; it follows the same pattern as Numero.
		''' </summary>
		Public ReadOnly Property Ordencompra() As WhereParameter 
			Get
				If _Ordencompra_W Is Nothing Then
					_Ordencompra_W = TearOff.Ordencompra
				End If
				Return _Ordencompra_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. A non-Nothing slot means its condition is already in the
		''' entity's query.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Tipoorden_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Proveedor_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Fechaentrega_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing
		Private _BODEGAINSUMOS_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _SITIOENT_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _Consumotela_W As WhereParameter = Nothing
		Private _Totalprendasconfeccionar_W As WhereParameter = Nothing
		Private _Campana_W As WhereParameter = Nothing
		Private _Numeroliquidacion_W As WhereParameter = Nothing
		Private _Ordencompra_W As WhereParameter = Nothing


		''' <summary>
		''' Clears every filter. The caches are cleared first so the next read of a property
		''' registers a new condition; flushing the query alone would leave the properties returning
		''' objects the query no longer holds, and values set on them would be ignored.
		''' </summary>
		Public Sub WhereClauseReset()

		' All 23 slots must be listed; a slot left out would keep returning a parameter that was
		' removed from the query.
		_Numero_W = Nothing
		_Tipoorden_W = Nothing
		_Nit_W = Nothing
		_Proveedor_W = Nothing
		_Mes_W = Nothing
		_FECHACREACION_W = Nothing
		_Fecha_W = Nothing
		_Fechaentrega_W = Nothing
		_Referencia_W = Nothing
		_BODEGA_W = Nothing
		_BODEGAINSUMOS_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Valor_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_OBSERVACIONES_W = Nothing
		_SITIOENT_W = Nothing
		_ZONA_W = Nothing
		_Consumotela_W = Nothing
		_Totalprendasconfeccionar_W = Nothing
		_Campana_W = Nothing
		_Numeroliquidacion_W = Nothing
		_Ordencompra_W = Nothing
			' Removes the registered conditions from the entity's query, after the caches above no
			' longer refer to them.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives the conditions; it is set once in the constructor.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' Kept across resets, since it holds nothing but the back reference to this clause.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
    End Class	
	#End Region

    #Region "Aggregate Clause"
    ''' <summary>
    ''' The counterpart of WhereClause for aggregates. Each column property hands out one cached
    ''' AggregateParameter, registered with the entity's Query on first read.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created once, on first use, and kept for the life of the clause.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffAggregateParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

        #Region "TearOff's"
        ''' <summary>
        ''' Every property read builds a new AggregateParameter and adds it to the query, so reading
        ''' the same property twice adds two aggregate entries for that column.
        ''' </summary>
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

			''' <summary>
			''' The local variable is named where, but it holds an aggregate entry, not a filter
			''' condition.
			''' </summary>
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					' Unlike the where tear-offs, no operand is passed; the entry carries only the
					' column name and a fresh parameter definition.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					' The entry is registered as soon as the property is read.
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Same pattern as Numero: each read adds a new aggregate entry.
			''' </summary>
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

			Public ReadOnly Property Proveedor() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Proveedor, Parameters.Proveedor)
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

			Public ReadOnly Property BODEGA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, Parameters.BODEGA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BODEGAINSUMOS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGAINSUMOS, Parameters.BODEGAINSUMOS)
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

			''' <summary>
			''' Valor is a Decimal column; the entry for it follows the same pattern as the other
			''' columns.
			''' </summary>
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

			Public ReadOnly Property Consumotela() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consumotela, Parameters.Consumotela)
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

			Public ReadOnly Property Numeroliquidacion() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numeroliquidacion, Parameters.Numeroliquidacion)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' This is the last aggregate tear-off; its list of columns must stay in step with the
			''' where tear-offs and with ColumnNames.
			''' </summary>
			Public ReadOnly Property Ordencompra() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ordencompra, Parameters.Ordencompra)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back reference to the owning AggregateClause, used to reach its entity.
			''' </summary>
			Private _clause as AggregateClause
        End Class
        #End Region
		
		''' <summary>
		''' The first read registers an entry through TearOff and caches it, so repeated reads of
		''' Aggregate.Numero do not add duplicates.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		''' <summary>
		''' Same caching pattern, backed by _Tipoorden_W.
		''' </summary>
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

		Public ReadOnly Property Proveedor() As AggregateParameter
			Get
				If _Proveedor_W Is Nothing Then
					_Proveedor_W = TearOff.Proveedor
				End If
				Return _Proveedor_W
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

		Public ReadOnly Property BODEGA() As AggregateParameter
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		Public ReadOnly Property BODEGAINSUMOS() As AggregateParameter
			Get
				If _BODEGAINSUMOS_W Is Nothing Then
					_BODEGAINSUMOS_W = TearOff.BODEGAINSUMOS
				End If
				Return _BODEGAINSUMOS_W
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

		Public ReadOnly Property Consumotela() As AggregateParameter
			Get
				If _Consumotela_W Is Nothing Then
					_Consumotela_W = TearOff.Consumotela
				End If
				Return _Consumotela_W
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

		Public ReadOnly Property Numeroliquidacion() As AggregateParameter
			Get
				If _Numeroliquidacion_W Is Nothing Then
					_Numeroliquidacion_W = TearOff.Numeroliquidacion
				End If
				Return _Numeroliquidacion_W
			End Get
		End Property

		''' <summary>
		''' This is the last cached aggregate property; it follows the same pattern as Numero.
		''' </summary>
		Public ReadOnly Property Ordencompra() As AggregateParameter
			Get
				If _Ordencompra_W Is Nothing Then
					_Ordencompra_W = TearOff.Ordencompra
				End If
				Return _Ordencompra_W
			End Get
		End Property

		''' <summary>
		''' These slots reuse the _W suffix of the where clause, but they hold aggregate entries.
		''' They are separate fields of this class and are not shared with WhereClause.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Tipoorden_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Proveedor_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Fechaentrega_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _BODEGAINSUMOS_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _OBSERVACIONES_W As AggregateParameter = Nothing
		Private _SITIOENT_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _Consumotela_W As AggregateParameter = Nothing
		Private _Totalprendasconfeccionar_W As AggregateParameter = Nothing
		Private _Campana_W As AggregateParameter = Nothing
		Private _Numeroliquidacion_W As AggregateParameter = Nothing
		Private _Ordencompra_W As AggregateParameter = Nothing


		''' <summary>
		''' Clears the cached entries first and then the query's aggregate list, for the same reason
		''' as WhereClauseReset: without that order, a property could return an entry that the query
		''' no longer holds.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Tipoorden_W = Nothing
		_Nit_W = Nothing
		_Proveedor_W = Nothing
		_Mes_W = Nothing
		_FECHACREACION_W = Nothing
		_Fecha_W = Nothing
		_Fechaentrega_W = Nothing
		_Referencia_W = Nothing
		_BODEGA_W = Nothing
		_BODEGAINSUMOS_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Valor_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_OBSERVACIONES_W = Nothing
		_SITIOENT_W = Nothing
		_ZONA_W = Nothing
		_Consumotela_W = Nothing
		_Totalprendasconfeccionar_W = Nothing
		_Campana_W = Nothing
		_Numeroliquidacion_W = Nothing
		_Ordencompra_W = Nothing
			' Flushes only the aggregate parameters; any filter conditions built through Where
			' stay in place.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Set once in the constructor; this is the entity whose Query collects the entries.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	

    #End Region	

#Region "Properties"
	''' <summary>
	''' The typed properties read and write the current row through the base class, keyed by the
	''' ColumnNames constant rather than by the property name.
	''' </summary>
	Public Overridable Property Numero As String
		Get
			Return MyBase.GetString(ColumnNames.Numero)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Numero, Value)
		End Set
	End Property

	Public Overridable Property Tipoorden As String
		Get
			Return MyBase.GetString(ColumnNames.Tipoorden)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Tipoorden, Value)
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

	Public Overridable Property Proveedor As String
		Get
			Return MyBase.GetString(ColumnNames.Proveedor)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Proveedor, Value)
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
	''' The DateTime columns go through GetDateTime and SetDateTime. To find out whether the column
	''' is null, use IsColumnNull or s_FECHACREACION.
	''' </summary>
	Public Overridable Property FECHACREACION As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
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

	Public Overridable Property Fechaentrega As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Fechaentrega)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Fechaentrega, Value)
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

	Public Overridable Property BODEGA As String
		Get
			Return MyBase.GetString(ColumnNames.BODEGA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.BODEGA, Value)
		End Set
	End Property

	Public Overridable Property BODEGAINSUMOS As String
		Get
			Return MyBase.GetString(ColumnNames.BODEGAINSUMOS)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.BODEGAINSUMOS, Value)
		End Set
	End Property

	''' <summary>
	''' Integer column, declared as SqlDbType.Int in Parameters.
	''' </summary>
	Public Overridable Property Anulado As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Anulado)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Anulado, Value)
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

	''' <summary>
	''' Decimal column. Its parameter in Parameters declares no precision or scale.
	''' </summary>
	Public Overridable Property Valor As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Valor)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Valor, Value)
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

	Public Overridable Property OBSERVACIONES As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONES)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
		End Set
	End Property

	Public Overridable Property SITIOENT As String
		Get
			Return MyBase.GetString(ColumnNames.SITIOENT)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.SITIOENT, Value)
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

	Public Overridable Property Consumotela As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Consumotela)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Consumotela, Value)
		End Set
	End Property

	''' <summary>
	''' The name suggests a count, but the column is declared Decimal, both here and in
	''' Parameters.Totalprendasconfeccionar.
	''' </summary>
	Public Overridable Property Totalprendasconfeccionar As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Totalprendasconfeccionar)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Totalprendasconfeccionar, Value)
		End Set
	End Property

	Public Overridable Property Campana As String
		Get
			Return MyBase.GetString(ColumnNames.Campana)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Campana, Value)
		End Set
	End Property

	Public Overridable Property Numeroliquidacion As String
		Get
			Return MyBase.GetString(ColumnNames.Numeroliquidacion)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Numeroliquidacion, Value)
		End Set
	End Property

	Public Overridable Property Ordencompra As String
		Get
			Return MyBase.GetString(ColumnNames.Ordencompra)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Ordencompra, Value)
		End Set
	End Property


	''' <summary>
	''' The s_ properties expose every column as text, which suits data binding and form fields. A
	''' null column reads as String.Empty, and an empty string writes a null.
	''' </summary>
	Public Overridable Property s_Numero As String
		Get
			' The null check comes before the conversion, so a null column never reaches
			' GetStringAsString.
			If Me.IsColumnNull(ColumnNames.Numero) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Numero)
			End If
		End Get
		Set(ByVal Value As String)
			' Visual Basic is not case sensitive, so value and Value are the same parameter. Both
			' Nothing and "" map to a database null, which means an empty string cannot be stored
			' through s_ properties.
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Numero)
			Else
				' The base converts the text and returns the typed value. That value is then
				' stored through the Overridable typed property, so an override of Numero in a
				' subclass also sees values that are set as text.
				Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Tipoorden As String
		Get
			If Me.IsColumnNull(ColumnNames.Tipoorden) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Tipoorden)
			End If
		End Get
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Tipoorden)
			Else
				Me.Tipoorden = MyBase.SetStringAsString(ColumnNames.Tipoorden, Value)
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
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Nit)
			Else
				Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Proveedor As String
		Get
			If Me.IsColumnNull(ColumnNames.Proveedor) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Proveedor)
			End If
		End Get
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Proveedor)
			Else
				Me.Proveedor = MyBase.SetStringAsString(ColumnNames.Proveedor, Value)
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
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Mes)
			Else
				Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Date columns go through GetDateTimeAsString and SetDateTimeAsString, so the text format
	''' comes from the base class, not from this property.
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
			' For example, setting s_FECHACREACION to "" nulls the column, and reading it back
			' then gives "". A null and an empty entry look the same to the caller.
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.FECHACREACION)
			Else
				Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Fecha As String
		Get
			If Me.IsColumnNull(ColumnNames.Fecha) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
		End Get
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Fecha)
			Else
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Fechaentrega As String
		Get
			If Me.IsColumnNull(ColumnNames.Fechaentrega) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fechaentrega)
			End If
		End Get
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Fechaentrega)
			Else
				Me.Fechaentrega = MyBase.SetDateTimeAsString(ColumnNames.Fechaentrega, Value)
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
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Referencia)
			Else
				Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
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
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.BODEGA)
			Else
				Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_BODEGAINSUMOS As String
		Get
			If Me.IsColumnNull(ColumnNames.BODEGAINSUMOS) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.BODEGAINSUMOS)
			End If
		End Get
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.BODEGAINSUMOS)
			Else
				Me.BODEGAINSUMOS = MyBase.SetStringAsString(ColumnNames.BODEGAINSUMOS, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Setting s_Anulado to "1" sends the text through SetIntegerAsString, which returns the
	''' integer 1, and that value is then assigned to Anulado. Setting "" nulls the column instead
	''' of storing 0.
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
			If value Is Nothing OrElse value = String.Empty Then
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
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Espera)
			Else
				Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Decimal columns convert through GetDecimalAsString and SetDecimalAsString; the same
	''' text-to-null rule applies as for the other s_ properties.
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
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Valor)
			Else
				Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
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
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
			Else
				Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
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
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.OBSERVACIONES)
			Else
				Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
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
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.SITIOENT)
			Else
				Me.SITIOENT = MyBase.SetStringAsString(ColumnNames.SITIOENT, Value)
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
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.ZONA)
			Else
				Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Consumotela As String
		Get
			If Me.IsColumnNull(ColumnNames.Consumotela) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Consumotela)
			End If
		End Get
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Consumotela)
			Else
				Me.Consumotela = MyBase.SetDecimalAsString(ColumnNames.Consumotela, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Totalprendasconfeccionar As String
		Get
			If Me.IsColumnNull(ColumnNames.Totalprendasconfeccionar) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Totalprendasconfeccionar)
			End If
		End Get
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Totalprendasconfeccionar)
			Else
				Me.Totalprendasconfeccionar = MyBase.SetDecimalAsString(ColumnNames.Totalprendasconfeccionar, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Campana As String
		Get
			If Me.IsColumnNull(ColumnNames.Campana) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Campana)
			End If
		End Get
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Campana)
			Else
				Me.Campana = MyBase.SetStringAsString(ColumnNames.Campana, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Numeroliquidacion As String
		Get
			If Me.IsColumnNull(ColumnNames.Numeroliquidacion) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Numeroliquidacion)
			End If
		End Get
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Numeroliquidacion)
			Else
				Me.Numeroliquidacion = MyBase.SetStringAsString(ColumnNames.Numeroliquidacion, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' This is the last string accessor. Every column has one here, and its name appears in
	''' StringPropertyNames.
	''' </summary>
	Public Overridable Property s_Ordencompra As String
		Get
			If Me.IsColumnNull(ColumnNames.Ordencompra) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Ordencompra)
			End If
		End Get
		Set(ByVal Value As String)
			If value Is Nothing OrElse value = String.Empty Then
				Me.SetColumnNull(ColumnNames.Ordencompra)
			Else
				Me.Ordencompra = MyBase.SetStringAsString(ColumnNames.Ordencompra, Value)
			End If
		End Set
	End Property


#End Region  

#Region "Where Clause"
    ''' <summary>
    ''' Created on first use and kept until FlushData sets _whereClause back to Nothing. The clause
    ''' is bound to this entity, and its conditions go into this entity's Query.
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
    ''' The same lazy pattern as Where, producing the AggregateClause for this entity.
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
    ''' These fields are cleared only by FlushData. Otherwise the same helper objects, and their
    ''' cached parameters, are reused for the entity's lifetime.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
    Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Called by the base save pipeline for new rows. Parameters are bound by SourceColumn, so the
	''' adapter fills them from each row; their values are not set here.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand 
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesconfeccion_encabezadoInsert]"
		
		' Insert and update share one parameter list, so both stored procedures must accept the
		' same 23 parameter names.
		CreateParameters(cmd)
		
		Return cmd  
  
	End Function
	
	''' <summary>
	''' Same parameter set as insert, including Numero, which the update procedure receives as the
	''' row's current key value.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand 
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesconfeccion_encabezadoUpdate]"
		
		CreateParameters(cmd)

		Return cmd  

	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
 
		Dim cmd As SqlCommand = New SqlCommand 
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesconfeccion_encabezadoDelete]"

		Dim p As SqlParameter

		' Parameters.Numero returns a new SqlParameter on each call, so this parameter is not
		' shared with the insert or update commands.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		Return cmd
  
	End Function	
	
	''' <summary>
	''' Adds one parameter per column in a fixed order. Each parameter takes its value from the
	''' column named by SourceColumn, using the row's Current version.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter

		
		' SourceColumn must match the DataTable column name exactly, which is why the ColumnNames
		' constants are used here rather than the property names.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tipoorden)
		p.SourceColumn = ColumnNames.Tipoorden
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Proveedor)
		p.SourceColumn = ColumnNames.Proveedor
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

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGAINSUMOS)
		p.SourceColumn = ColumnNames.BODEGAINSUMOS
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

		p = cmd.Parameters.Add(Parameters.Consumotela)
		p.SourceColumn = ColumnNames.Consumotela
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Totalprendasconfeccionar)
		p.SourceColumn = ColumnNames.Totalprendasconfeccionar
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Campana)
		p.SourceColumn = ColumnNames.Campana
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numeroliquidacion)
		p.SourceColumn = ColumnNames.Numeroliquidacion
		p.SourceVersion = DataRowVersion.Current

		' This is the last column; a column added to the table must be added here too, or inserts
		' and updates will not send it.
		p = cmd.Parameters.Add(Parameters.Ordencompra)
		p.SourceColumn = ColumnNames.Ordencompra
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
    ''' <summary>
    ''' Each property builds a new SqlParameter on every read. This is needed because ADO.NET does
    ''' not allow one SqlParameter to sit in two command parameter collections at once.
    ''' </summary>
    Protected Class Parameters 
    
			Public Shared ReadOnly Property Numero As SqlParameter
				Get
					' The key is sent as a fixed-width Char of 12. The insert, update, delete and
					' primary-key load all use this same definition.
					Return new SqlParameter("@Numero", SqlDbType.Char, 12)
				End Get
			End Property

			Public Shared ReadOnly Property Tipoorden As SqlParameter
				Get
					Return new SqlParameter("@Tipoorden", SqlDbType.VarChar, 3)
				End Get
			End Property

			Public Shared ReadOnly Property Nit As SqlParameter
				Get
					Return new SqlParameter("@Nit", SqlDbType.Char, 20)
				End Get
			End Property

			Public Shared ReadOnly Property Proveedor As SqlParameter
				Get
					Return new SqlParameter("@Proveedor", SqlDbType.VarChar, 20)
				End Get
			End Property

			Public Shared ReadOnly Property Mes As SqlParameter
				Get
					Return new SqlParameter("@Mes", SqlDbType.Char, 6)
				End Get
			End Property

			Public Shared ReadOnly Property FECHACREACION As SqlParameter
				Get
					' For DateTime, Int and Decimal, a size of 0 is passed, because these types
					' have no length to declare.
					Return new SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Fecha As SqlParameter
				Get
					Return new SqlParameter("@Fecha", SqlDbType.DateTime, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Fechaentrega As SqlParameter
				Get
					Return new SqlParameter("@Fechaentrega", SqlDbType.DateTime, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Referencia As SqlParameter
				Get
					Return new SqlParameter("@Referencia", SqlDbType.VarChar, 20)
				End Get
			End Property

			Public Shared ReadOnly Property BODEGA As SqlParameter
				Get
					Return new SqlParameter("@BODEGA", SqlDbType.Char, 3)
				End Get
			End Property

			Public Shared ReadOnly Property BODEGAINSUMOS As SqlParameter
				Get
					Return new SqlParameter("@BODEGAINSUMOS", SqlDbType.Char, 3)
				End Get
			End Property

			Public Shared ReadOnly Property Anulado As SqlParameter
				Get
					Return new SqlParameter("@Anulado", SqlDbType.Int, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Espera As SqlParameter
				Get
					Return new SqlParameter("@Espera", SqlDbType.Int, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Valor As SqlParameter
				Get
					' No precision or scale is set on this parameter, so the Decimal parameters
					' carry only the type.
					Return new SqlParameter("@Valor", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
				Get
					Return new SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
				End Get
			End Property

			Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
				Get
					' VarChar of 4000. The parameter name must match the stored procedures
					' exactly, including case as written here.
					Return new SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 4000)
				End Get
			End Property

			Public Shared ReadOnly Property SITIOENT As SqlParameter
				Get
					Return new SqlParameter("@SITIOENT", SqlDbType.Char, 30)
				End Get
			End Property

			Public Shared ReadOnly Property ZONA As SqlParameter
				Get
					Return new SqlParameter("@ZONA", SqlDbType.Char, 3)
				End Get
			End Property

			Public Shared ReadOnly Property Consumotela As SqlParameter
				Get
					Return new SqlParameter("@Consumotela", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Totalprendasconfeccionar As SqlParameter
				Get
					Return new SqlParameter("@Totalprendasconfeccionar", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Campana As SqlParameter
				Get
					' Campana, Numeroliquidacion and Ordencompra are all declared as VarChar 4000
					' parameters.
					Return new SqlParameter("@Campana", SqlDbType.VarChar, 4000)
				End Get
			End Property

			Public Shared ReadOnly Property Numeroliquidacion As SqlParameter
				Get
					Return new SqlParameter("@Numeroliquidacion", SqlDbType.VarChar, 4000)
				End Get
			End Property

			Public Shared ReadOnly Property Ordencompra As SqlParameter
				Get
					Return new SqlParameter("@Ordencompra", SqlDbType.VarChar, 4000)
				End Get
			End Property

    End Class
	
#Region "ColumnNames"
	''' <summary>
	''' Holds the database column names. These are the keys used by the Get and Set calls, by
	''' SourceColumn and by the where and aggregate parameters.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Tipoorden As String = "tipoorden"
		Public Const Nit As String = "nit"
		Public Const Proveedor As String = "proveedor"
		Public Const Mes As String = "mes"
		''' <summary>
		''' The case differs from column to column: FECHACREACION is upper case, while fecha is
		''' lower case. Lookups through ToPropertyName must use exactly these spellings.
		''' </summary>
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const Fecha As String = "fecha"
		Public Const Fechaentrega As String = "fechaentrega"
		Public Const Referencia As String = "referencia"
		Public Const BODEGA As String = "BODEGA"
		Public Const BODEGAINSUMOS As String = "BODEGAINSUMOS"
		Public Const Anulado As String = "anulado"
		Public Const Espera As String = "espera"
		Public Const Valor As String = "valor"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const SITIOENT As String = "SITIOENT"
		Public Const ZONA As String = "ZONA"
		Public Const Consumotela As String = "consumotela"
		Public Const Totalprendasconfeccionar As String = "totalprendasconfeccionar"
		Public Const Campana As String = "campana"
		Public Const Numeroliquidacion As String = "numeroliquidacion"
		Public Const Ordencompra As String = "ordencompra"

		''' <summary>
		''' Maps a column name to its property name. For example, "numero" returns "Numero", while
		''' "NUMERO" or an unknown name returns Nothing, because the Hashtable keys are case
		''' sensitive.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is built on the first call and reused after that. Every later call is a
			' single lookup.
			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Numero) = _ordenesconfeccion_encabezado.PropertyNames.Numero
				ht(Tipoorden) = _ordenesconfeccion_encabezado.PropertyNames.Tipoorden
				ht(Nit) = _ordenesconfeccion_encabezado.PropertyNames.Nit
				ht(Proveedor) = _ordenesconfeccion_encabezado.PropertyNames.Proveedor
				ht(Mes) = _ordenesconfeccion_encabezado.PropertyNames.Mes
				ht(FECHACREACION) = _ordenesconfeccion_encabezado.PropertyNames.FECHACREACION
				ht(Fecha) = _ordenesconfeccion_encabezado.PropertyNames.Fecha
				ht(Fechaentrega) = _ordenesconfeccion_encabezado.PropertyNames.Fechaentrega
				ht(Referencia) = _ordenesconfeccion_encabezado.PropertyNames.Referencia
				ht(BODEGA) = _ordenesconfeccion_encabezado.PropertyNames.BODEGA
				ht(BODEGAINSUMOS) = _ordenesconfeccion_encabezado.PropertyNames.BODEGAINSUMOS
				ht(Anulado) = _ordenesconfeccion_encabezado.PropertyNames.Anulado
				ht(Espera) = _ordenesconfeccion_encabezado.PropertyNames.Espera
				ht(Valor) = _ordenesconfeccion_encabezado.PropertyNames.Valor
				ht(CLAVEUSUARIO) = _ordenesconfeccion_encabezado.PropertyNames.CLAVEUSUARIO
				ht(OBSERVACIONES) = _ordenesconfeccion_encabezado.PropertyNames.OBSERVACIONES
				ht(SITIOENT) = _ordenesconfeccion_encabezado.PropertyNames.SITIOENT
				ht(ZONA) = _ordenesconfeccion_encabezado.PropertyNames.ZONA
				ht(Consumotela) = _ordenesconfeccion_encabezado.PropertyNames.Consumotela
				ht(Totalprendasconfeccionar) = _ordenesconfeccion_encabezado.PropertyNames.Totalprendasconfeccionar
				ht(Campana) = _ordenesconfeccion_encabezado.PropertyNames.Campana
				ht(Numeroliquidacion) = _ordenesconfeccion_encabezado.PropertyNames.Numeroliquidacion
				ht(Ordencompra) = _ordenesconfeccion_encabezado.PropertyNames.Ordencompra

			End If

			' A missing key yields Nothing from the Hashtable, and CType passes that Nothing
			' through rather than throwing.
			Return CType(ht(columnName), String)

		End Function

		''' <summary>
		''' Shared by every entity of this class, filled once by ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
#End Region	
	
#Region "PropertyNames"
	''' <summary>
	''' Holds the names of the typed properties. Some of these differ from the column names only in
	''' case, for example Numero and numero.
	''' </summary>
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Tipoorden As String = "Tipoorden"
		Public Const Nit As String = "Nit"
		Public Const Proveedor As String = "Proveedor"
		Public Const Mes As String = "Mes"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const Fecha As String = "Fecha"
		Public Const Fechaentrega As String = "Fechaentrega"
		Public Const Referencia As String = "Referencia"
		Public Const BODEGA As String = "BODEGA"
		Public Const BODEGAINSUMOS As String = "BODEGAINSUMOS"
		Public Const Anulado As String = "Anulado"
		Public Const Espera As String = "Espera"
		Public Const Valor As String = "Valor"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const SITIOENT As String = "SITIOENT"
		Public Const ZONA As String = "ZONA"
		Public Const Consumotela As String = "Consumotela"
		Public Const Totalprendasconfeccionar As String = "Totalprendasconfeccionar"
		Public Const Campana As String = "Campana"
		Public Const Numeroliquidacion As String = "Numeroliquidacion"
		Public Const Ordencompra As String = "Ordencompra"

		''' <summary>
		''' Works in the reverse direction to ColumnNames.ToPropertyName. For example, "Fecha"
		''' returns "fecha"; a name with different case, or an s_ name, returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Numero) = _ordenesconfeccion_encabezado.ColumnNames.Numero
				ht(Tipoorden) = _ordenesconfeccion_encabezado.ColumnNames.Tipoorden
				ht(Nit) = _ordenesconfeccion_encabezado.ColumnNames.Nit
				ht(Proveedor) = _ordenesconfeccion_encabezado.ColumnNames.Proveedor
				ht(Mes) = _ordenesconfeccion_encabezado.ColumnNames.Mes
				ht(FECHACREACION) = _ordenesconfeccion_encabezado.ColumnNames.FECHACREACION
				ht(Fecha) = _ordenesconfeccion_encabezado.ColumnNames.Fecha
				ht(Fechaentrega) = _ordenesconfeccion_encabezado.ColumnNames.Fechaentrega
				ht(Referencia) = _ordenesconfeccion_encabezado.ColumnNames.Referencia
				ht(BODEGA) = _ordenesconfeccion_encabezado.ColumnNames.BODEGA
				ht(BODEGAINSUMOS) = _ordenesconfeccion_encabezado.ColumnNames.BODEGAINSUMOS
				ht(Anulado) = _ordenesconfeccion_encabezado.ColumnNames.Anulado
				ht(Espera) = _ordenesconfeccion_encabezado.ColumnNames.Espera
				ht(Valor) = _ordenesconfeccion_encabezado.ColumnNames.Valor
				ht(CLAVEUSUARIO) = _ordenesconfeccion_encabezado.ColumnNames.CLAVEUSUARIO
				ht(OBSERVACIONES) = _ordenesconfeccion_encabezado.ColumnNames.OBSERVACIONES
				ht(SITIOENT) = _ordenesconfeccion_encabezado.ColumnNames.SITIOENT
				ht(ZONA) = _ordenesconfeccion_encabezado.ColumnNames.ZONA
				ht(Consumotela) = _ordenesconfeccion_encabezado.ColumnNames.Consumotela
				ht(Totalprendasconfeccionar) = _ordenesconfeccion_encabezado.ColumnNames.Totalprendasconfeccionar
				ht(Campana) = _ordenesconfeccion_encabezado.ColumnNames.Campana
				ht(Numeroliquidacion) = _ordenesconfeccion_encabezado.ColumnNames.Numeroliquidacion
				ht(Ordencompra) = _ordenesconfeccion_encabezado.ColumnNames.Ordencompra

			End If			
			
			' Returns Nothing for any name not in the table; an s_ property name is one case of
			' this.
			Return CType(ht(propertyName), String)

		End Function

		''' <summary>
		''' This field is separate from the ht of ColumnNames, even though both have the same name.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
#End Region		
	
#Region "StringPropertyNames"
	''' <summary>
	''' Holds the names of the s_ text properties, for code that refers to them by name. There is no
	''' lookup function for this set.
	''' </summary>
	Public class StringPropertyNames
		
		''' <summary>
		''' Each constant is the PropertyNames entry with s_ added in front; these strings must
		''' match the property names declared above.
		''' </summary>
		Public Const Numero As String = "s_Numero"
		Public Const Tipoorden As String = "s_Tipoorden"
		Public Const Nit As String = "s_Nit"
		Public Const Proveedor As String = "s_Proveedor"
		Public Const Mes As String = "s_Mes"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const Fecha As String = "s_Fecha"
		Public Const Fechaentrega As String = "s_Fechaentrega"
		Public Const Referencia As String = "s_Referencia"
		Public Const BODEGA As String = "s_BODEGA"
		Public Const BODEGAINSUMOS As String = "s_BODEGAINSUMOS"
		Public Const Anulado As String = "s_Anulado"
		Public Const Espera As String = "s_Espera"
		Public Const Valor As String = "s_Valor"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const SITIOENT As String = "s_SITIOENT"
		Public Const ZONA As String = "s_ZONA"
		Public Const Consumotela As String = "s_Consumotela"
		Public Const Totalprendasconfeccionar As String = "s_Totalprendasconfeccionar"
		Public Const Campana As String = "s_Campana"
		Public Const Numeroliquidacion As String = "s_Numeroliquidacion"
		''' <summary>
		''' This is the last entry. Each of the 23 columns has one constant in this class, one in
		''' PropertyNames and one in ColumnNames.
		''' </summary>
		Public Const Ordencompra As String = "s_Ordencompra"

	End Class
#End Region			
	
End Class
