' Maps the formaspago_2000 table onto a dOOdads SqlClientEntity. Typed and string column
' properties read and write the current row through the base class. Stored procedures named
' proc_formaspago_2000* load rows and supply the insert, update and delete commands. Nested
' WhereClause and AggregateClause objects register per-column parameters with the entity's Query,
' either cached per column until a reset or created fresh on every TearOff read. The Parameters,
' ColumnNames and PropertyNames classes hold the SQL parameter names, column names and property
' names that every command and accessor looks up. The class is MustInherit, so callers work with a
' concrete subclass.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

Public MustInherit Class _formaspago_2000

	Inherits SqlClientEntity

	''' <summary>
	''' Runs before any load or query, so the base class sees formaspago_2000 as both its query
	''' source and its mapping name unless a subclass constructor overwrites them after MyBase.New
	''' returns.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "formaspago_2000"
		Me.MappingName = "formaspago_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds at most one cached WhereParameter per column for a single entity. A parameter handed
    ''' out here is already registered with that entity's Query when the caller receives it, so the
    ''' caller only needs to configure it.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Built lazily and kept for the clause's lifetime. It holds no state of its own beyond the
		''' back reference, so keeping it across WhereClauseReset is harmless.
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
		''' Every getter here has a side effect: it builds a new WhereParameter and adds it to the
		''' entity's Query. Reading the same property twice registers two separate conditions on
		''' that column, which is how two bounds on one column can be expressed, e.g. one Valor
		''' condition for a lower limit and another for an upper limit. Reading a property only to
		''' inspect it also registers a condition.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					' Parameters.Id returns a new SqlParameter on every call, so this condition
					' owns its own @Id instance and shares it with no command and no other
					' condition.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
					' Registration happens here, inside the getter, not when the caller sets a
					' value. Nothing in this class removes the parameter again except a flush of
					' the Query.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tipo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tipo, Parameters.Tipo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Mes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fechahora() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fechahora, Parameters.Fechahora)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Formapago() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Formapago, Parameters.Formapago)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cheque() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cheque, Parameters.Cheque)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Entidad() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Entidad, Parameters.Entidad)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fechacobro() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fechacobro, Parameters.Fechacobro)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Origen() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Origen, Parameters.Origen)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Devuelta() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Devuelta, Parameters.Devuelta)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consignacion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consignacion, Parameters.Consignacion)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Saldo_inicial() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Saldo_inicial, Parameters.Saldo_inicial)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Terminal() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Terminal, Parameters.Terminal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Espera() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ZONA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back reference to the owning clause. A nested class may read the containing class's
			''' private members, which is how every getter here reaches _clause._entity.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' The first read creates the condition through TearOff and caches it. Later reads return
		''' that same object, so repeated Where.Id access configures one condition instead of adding
		''' more. After WhereClauseReset the cache is empty, and the next read registers a new
		''' condition.
		''' </summary>
		Public ReadOnly Property Id() As WhereParameter 
			Get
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

		Public ReadOnly Property Tipo() As WhereParameter 
			Get
				If _Tipo_W Is Nothing Then
					_Tipo_W = TearOff.Tipo
				End If
				Return _Tipo_W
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

		Public ReadOnly Property Fechahora() As WhereParameter 
			Get
				If _Fechahora_W Is Nothing Then
					_Fechahora_W = TearOff.Fechahora
				End If
				Return _Fechahora_W
			End Get
		End Property

		Public ReadOnly Property Formapago() As WhereParameter 
			Get
				If _Formapago_W Is Nothing Then
					_Formapago_W = TearOff.Formapago
				End If
				Return _Formapago_W
			End Get
		End Property

		Public ReadOnly Property Cheque() As WhereParameter 
			Get
				If _Cheque_W Is Nothing Then
					_Cheque_W = TearOff.Cheque
				End If
				Return _Cheque_W
			End Get
		End Property

		Public ReadOnly Property Entidad() As WhereParameter 
			Get
				If _Entidad_W Is Nothing Then
					_Entidad_W = TearOff.Entidad
				End If
				Return _Entidad_W
			End Get
		End Property

		Public ReadOnly Property Fechacobro() As WhereParameter 
			Get
				If _Fechacobro_W Is Nothing Then
					_Fechacobro_W = TearOff.Fechacobro
				End If
				Return _Fechacobro_W
			End Get
		End Property

		Public ReadOnly Property Origen() As WhereParameter 
			Get
				If _Origen_W Is Nothing Then
					_Origen_W = TearOff.Origen
				End If
				Return _Origen_W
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

		Public ReadOnly Property Devuelta() As WhereParameter 
			Get
				If _Devuelta_W Is Nothing Then
					_Devuelta_W = TearOff.Devuelta
				End If
				Return _Devuelta_W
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

		Public ReadOnly Property Consignacion() As WhereParameter 
			Get
				If _Consignacion_W Is Nothing Then
					_Consignacion_W = TearOff.Consignacion
				End If
				Return _Consignacion_W
			End Get
		End Property

		Public ReadOnly Property Saldo_inicial() As WhereParameter 
			Get
				If _Saldo_inicial_W Is Nothing Then
					_Saldo_inicial_W = TearOff.Saldo_inicial
				End If
				Return _Saldo_inicial_W
			End Get
		End Property

		Public ReadOnly Property Terminal() As WhereParameter 
			Get
				If _Terminal_W Is Nothing Then
					_Terminal_W = TearOff.Terminal
				End If
				Return _Terminal_W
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

		Public ReadOnly Property ZONA() As WhereParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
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

		''' <summary>
		''' One cache slot per column. Nothing means no cached condition for that column since
		''' construction or the last WhereClauseReset. Each slot is filled only by its own property.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Numero_W As WhereParameter = Nothing
		Private _Tipo_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Fechahora_W As WhereParameter = Nothing
		Private _Formapago_W As WhereParameter = Nothing
		Private _Cheque_W As WhereParameter = Nothing
		Private _Entidad_W As WhereParameter = Nothing
		Private _Fechacobro_W As WhereParameter = Nothing
		Private _Origen_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Devuelta_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Consignacion_W As WhereParameter = Nothing
		Private _Saldo_inicial_W As WhereParameter = Nothing
		Private _Terminal_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
	
		''' <summary>
		''' Clears both sides together: the cached parameters and the parameters held by the
		''' entity's Query. If only the Query were flushed, later reads would return stale cached
		''' objects that are no longer registered, and their conditions would be left out without
		''' any error. If only the cache were cleared, the old conditions would stay in the Query.
		''' </summary>
		Public Sub WhereClauseReset()

			_Id_W = Nothing
			_Numero_W = Nothing
			_Tipo_W = Nothing
			_Mes_W = Nothing
			_Fechahora_W = Nothing
			_Formapago_W = Nothing
			_Cheque_W = Nothing
			_Entidad_W = Nothing
			_Fechacobro_W = Nothing
			_Origen_W = Nothing
			_Valor_W = Nothing
			_Devuelta_W = Nothing
			_Anulado_W = Nothing
			_Consignacion_W = Nothing
			_Saldo_inicial_W = Nothing
			_Terminal_W = Nothing
			_Espera_W = Nothing
			_ZONA_W = Nothing
			_FECHACREACION_W = Nothing
				' The flush also drops parameters created directly through TearOff. The cache
				' never tracked those, so this call is the only place in this class that removes
				' them.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives every parameter. It is set once in the constructor, and
		''' both this clause and its TearOff object reach the Query through it.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class

	''' <summary>
	''' Created on first use and kept per entity instance, so every Where read on one entity shares
	''' the same cache. FlushData discards it, and the next read builds a new clause with empty
	''' slots.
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
    ''' Applies the same caching and tear-off pattern to aggregate parameters, registered through
    ''' AddAggregateParameter. Its cache and reset are independent of WhereClause, so resetting one
    ''' leaves the other's parameters in place.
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

		''' <summary>
		''' Each read adds a new aggregate parameter for its column. Reading Valor twice gives two
		''' aggregates on Valor, which is the way to ask for two different aggregates of one column.
		''' The local variable is named where even though it holds an AggregateParameter.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		
			Public ReadOnly Property Id() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
					' Registration is the getter's side effect, as in the where tear-off. The
					' returned object is already part of the Query.
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numero() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tipo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tipo, Parameters.Tipo)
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

			Public ReadOnly Property Fechahora() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fechahora, Parameters.Fechahora)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Formapago() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Formapago, Parameters.Formapago)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cheque() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cheque, Parameters.Cheque)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Entidad() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Entidad, Parameters.Entidad)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fechacobro() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fechacobro, Parameters.Fechacobro)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Origen() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Origen, Parameters.Origen)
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

			Public ReadOnly Property Devuelta() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Devuelta, Parameters.Devuelta)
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

			Public ReadOnly Property Consignacion() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consignacion, Parameters.Consignacion)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Saldo_inicial() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Saldo_inicial, Parameters.Saldo_inicial)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Terminal() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Terminal, Parameters.Terminal)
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

			Public ReadOnly Property ZONA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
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


			''' <summary>
			''' Back reference used by each getter to reach the owning clause's private _entity.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' Cached on first read, so Aggregate.Id always returns the same registered parameter until
		''' AggregateClauseReset clears the slot.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter 
			Get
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

		Public ReadOnly Property Tipo() As AggregateParameter 
			Get
				If _Tipo_W Is Nothing Then
					_Tipo_W = TearOff.Tipo
				End If
				Return _Tipo_W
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

		Public ReadOnly Property Fechahora() As AggregateParameter 
			Get
				If _Fechahora_W Is Nothing Then
					_Fechahora_W = TearOff.Fechahora
				End If
				Return _Fechahora_W
			End Get
		End Property

		Public ReadOnly Property Formapago() As AggregateParameter 
			Get
				If _Formapago_W Is Nothing Then
					_Formapago_W = TearOff.Formapago
				End If
				Return _Formapago_W
			End Get
		End Property

		Public ReadOnly Property Cheque() As AggregateParameter 
			Get
				If _Cheque_W Is Nothing Then
					_Cheque_W = TearOff.Cheque
				End If
				Return _Cheque_W
			End Get
		End Property

		Public ReadOnly Property Entidad() As AggregateParameter 
			Get
				If _Entidad_W Is Nothing Then
					_Entidad_W = TearOff.Entidad
				End If
				Return _Entidad_W
			End Get
		End Property

		Public ReadOnly Property Fechacobro() As AggregateParameter 
			Get
				If _Fechacobro_W Is Nothing Then
					_Fechacobro_W = TearOff.Fechacobro
				End If
				Return _Fechacobro_W
			End Get
		End Property

		Public ReadOnly Property Origen() As AggregateParameter 
			Get
				If _Origen_W Is Nothing Then
					_Origen_W = TearOff.Origen
				End If
				Return _Origen_W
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

		Public ReadOnly Property Devuelta() As AggregateParameter 
			Get
				If _Devuelta_W Is Nothing Then
					_Devuelta_W = TearOff.Devuelta
				End If
				Return _Devuelta_W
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

		Public ReadOnly Property Consignacion() As AggregateParameter 
			Get
				If _Consignacion_W Is Nothing Then
					_Consignacion_W = TearOff.Consignacion
				End If
				Return _Consignacion_W
			End Get
		End Property

		Public ReadOnly Property Saldo_inicial() As AggregateParameter 
			Get
				If _Saldo_inicial_W Is Nothing Then
					_Saldo_inicial_W = TearOff.Saldo_inicial
				End If
				Return _Saldo_inicial_W
			End Get
		End Property

		Public ReadOnly Property Terminal() As AggregateParameter 
			Get
				If _Terminal_W Is Nothing Then
					_Terminal_W = TearOff.Terminal
				End If
				Return _Terminal_W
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

		Public ReadOnly Property ZONA() As AggregateParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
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

		''' <summary>
		''' One aggregate cache slot per column. Nothing means the column has no cached aggregate
		''' since construction or the last AggregateClauseReset.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Numero_W As AggregateParameter = Nothing
		Private _Tipo_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Fechahora_W As AggregateParameter = Nothing
		Private _Formapago_W As AggregateParameter = Nothing
		Private _Cheque_W As AggregateParameter = Nothing
		Private _Entidad_W As AggregateParameter = Nothing
		Private _Fechacobro_W As AggregateParameter = Nothing
		Private _Origen_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Devuelta_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Consignacion_W As AggregateParameter = Nothing
		Private _Saldo_inicial_W As AggregateParameter = Nothing
		Private _Terminal_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
	
		''' <summary>
		''' As in WhereClauseReset, the cached slots and the Query's aggregate parameters are
		''' cleared together. Doing only one of the two leaves stale cached objects or leftover
		''' aggregates.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Tipo_W = Nothing
		_Mes_W = Nothing
		_Fechahora_W = Nothing
		_Formapago_W = Nothing
		_Cheque_W = Nothing
		_Entidad_W = Nothing
		_Fechacobro_W = Nothing
		_Origen_W = Nothing
		_Valor_W = Nothing
		_Devuelta_W = Nothing
		_Anulado_W = Nothing
		_Consignacion_W = Nothing
		_Saldo_inicial_W = Nothing
		_Terminal_W = Nothing
		_Espera_W = Nothing
		_ZONA_W = Nothing
		_FECHACREACION_W = Nothing
			' Also removes aggregates added through TearOff, which the cache never held.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class

	''' <summary>
	''' Lazily built, one per entity instance, and dropped by FlushData in the same way as Where.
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
	''' Adds nothing beyond MyBase.AddNew. No column defaults are set here, so a new row's values
	''' are whatever the base class gives it.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Both clause objects are dropped before the base flush. The next Where or Aggregate read then
	''' builds fresh clauses with empty caches, instead of handing out cached parameter objects from
	''' before the flush.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing		
		MyBase.FlushData()
	End Sub
		
	''' <summary>
	''' Loads the whole table through the LoadAll procedure. The parameter dictionary is left as
	''' Nothing because the procedure takes no arguments.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parametros As ListDictionary = Nothing
		
    	' The procedure name is the SchemaStoredProcedure prefix followed by
    	' proc_formaspago_2000LoadAll, wrapped in brackets. The Boolean result is whatever
    	' LoadFromSql reports.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_formaspago_2000LoadAll]", parametros, CommandType.StoredProcedure)
		
	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		Dim parametros As ListDictionary = New ListDictionary()
		parametros.Add(_formaspago_2000.Parameters.Id, Id)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_formaspago_2000LoadByPrimaryKey]", parametros, CommandType.StoredProcedure)

	End Function

	#Region "Column Properties"

		''' <summary>
		''' The typed accessors read and write the current row through base helpers keyed by
		''' ColumnNames. They do no null handling of their own, so the matching s_ property is the
		''' way to test for a database null or to store one.
		''' </summary>
		Public Overridable property Id as Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value as Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable property Numero as String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value as String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable property Tipo as String
			Get
				Return MyBase.GetString(ColumnNames.Tipo)
			End Get
			Set(ByVal Value as String)
				MyBase.SetString(ColumnNames.Tipo, Value)
			End Set
		End Property

		Public Overridable property Mes as String
			Get
				Return MyBase.GetString(ColumnNames.Mes)
			End Get
			Set(ByVal Value as String)
				MyBase.SetString(ColumnNames.Mes, Value)
			End Set
		End Property

		''' <summary>
		''' A DateTime cannot hold a database null, so s_Fechahora is the accessor to use when the
		''' column may be empty.
		''' </summary>
		Public Overridable property Fechahora as DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fechahora)
			End Get
			Set(ByVal Value as DateTime)
				MyBase.SetDateTime(ColumnNames.Fechahora, Value)
			End Set
		End Property

		Public Overridable property Formapago as String
			Get
				Return MyBase.GetString(ColumnNames.Formapago)
			End Get
			Set(ByVal Value as String)
				MyBase.SetString(ColumnNames.Formapago, Value)
			End Set
		End Property

		Public Overridable property Cheque as String
			Get
				Return MyBase.GetString(ColumnNames.Cheque)
			End Get
			Set(ByVal Value as String)
				MyBase.SetString(ColumnNames.Cheque, Value)
			End Set
		End Property

		Public Overridable property Entidad as String
			Get
				Return MyBase.GetString(ColumnNames.Entidad)
			End Get
			Set(ByVal Value as String)
				MyBase.SetString(ColumnNames.Entidad, Value)
			End Set
		End Property

		Public Overridable property Fechacobro as DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fechacobro)
			End Get
			Set(ByVal Value as DateTime)
				MyBase.SetDateTime(ColumnNames.Fechacobro, Value)
			End Set
		End Property

		Public Overridable property Origen as Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Origen)
			End Get
			Set(ByVal Value as Integer)
				MyBase.SetInteger(ColumnNames.Origen, Value)
			End Set
		End Property

		Public Overridable property Valor as Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value as Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable property Devuelta as Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Devuelta)
			End Get
			Set(ByVal Value as Decimal)
				MyBase.SetDecimal(ColumnNames.Devuelta, Value)
			End Set
		End Property

		Public Overridable property Anulado as Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value as Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		Public Overridable property Consignacion as String
			Get
				Return MyBase.GetString(ColumnNames.Consignacion)
			End Get
			Set(ByVal Value as String)
				MyBase.SetString(ColumnNames.Consignacion, Value)
			End Set
		End Property

		''' <summary>
		''' Saldo_inicial is an Integer column. Its parameter in Parameters is SqlDbType.Int, so
		''' both sides must change together if the type changes.
		''' </summary>
		Public Overridable property Saldo_inicial as Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Saldo_inicial)
			End Get
			Set(ByVal Value as Integer)
				MyBase.SetInteger(ColumnNames.Saldo_inicial, Value)
			End Set
		End Property

		Public Overridable property Terminal as String
			Get
				Return MyBase.GetString(ColumnNames.Terminal)
			End Get
			Set(ByVal Value as String)
				MyBase.SetString(ColumnNames.Terminal, Value)
			End Set
		End Property

		Public Overridable property Espera as Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Espera)
			End Get
			Set(ByVal Value as Integer)
				MyBase.SetInteger(ColumnNames.Espera, Value)
			End Set
		End Property

		Public Overridable property ZONA as String
			Get
				Return MyBase.GetString(ColumnNames.ZONA)
			End Get
			Set(ByVal Value as String)
				MyBase.SetString(ColumnNames.ZONA, Value)
			End Set
		End Property

		Public Overridable property FECHACREACION as DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set(ByVal Value as DateTime)
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property


	#End Region	

	#Region "String Properties"

		''' <summary>
		''' Null-aware string view of Id. The getter returns String.Empty for a null column and
		''' otherwise the base formatting of the integer. The setter turns an empty string into a
		''' database null and parses any other text with SetIntegerAsString before storing it.
		''' </summary>
		Public Overridable property s_Id as String
			Get
				If Me.IsColumnNull(ColumnNames.Id) then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value as String)
				' VB's string = treats Nothing as equal to String.Empty, so assigning either "" or
				' Nothing stores a database null.
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' The parsed value is written through the Overridable Id property rather than
					' straight into the row, so a subclass override of Id's setter also runs for
					' string input.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)			
				End If
			End Set
		End Property

		''' <summary>
		''' Same null rules as s_Id. Only "" or Nothing means null; a value made of spaces is not
		''' empty and goes through SetStringAsString unchanged.
		''' </summary>
		Public Overridable property s_Numero as String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)			
				End If
			End Set
		End Property

		Public Overridable property s_Tipo as String
			Get
				If Me.IsColumnNull(ColumnNames.Tipo) then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Tipo)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Tipo)
				Else
					Me.Tipo = MyBase.SetStringAsString(ColumnNames.Tipo, Value)			
				End If
			End Set
		End Property

		Public Overridable property s_Mes as String
			Get
				If Me.IsColumnNull(ColumnNames.Mes) then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Mes)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)			
				End If
			End Set
		End Property

		''' <summary>
		''' Round-trips nulls for a DateTime column: reading a null gives "", and writing "" back
		''' restores the null. The typed Fechahora property cannot express this.
		''' </summary>
		Public Overridable property s_Fechahora as String
			Get
				If Me.IsColumnNull(ColumnNames.Fechahora) then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Fechahora)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Fechahora)
				Else
					' Non-empty text is converted by SetDateTimeAsString and then assigned through
					' the Fechahora property, so subclass overrides of that setter still apply.
					Me.Fechahora = MyBase.SetDateTimeAsString(ColumnNames.Fechahora, Value)			
				End If
			End Set
		End Property

		Public Overridable property s_Formapago as String
			Get
				If Me.IsColumnNull(ColumnNames.Formapago) then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Formapago)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Formapago)
				Else
					Me.Formapago = MyBase.SetStringAsString(ColumnNames.Formapago, Value)			
				End If
			End Set
		End Property

		Public Overridable property s_Cheque as String
			Get
				If Me.IsColumnNull(ColumnNames.Cheque) then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Cheque)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Cheque)
				Else
					Me.Cheque = MyBase.SetStringAsString(ColumnNames.Cheque, Value)			
				End If
			End Set
		End Property

		Public Overridable property s_Entidad as String
			Get
				If Me.IsColumnNull(ColumnNames.Entidad) then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Entidad)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Entidad)
				Else
					Me.Entidad = MyBase.SetStringAsString(ColumnNames.Entidad, Value)			
				End If
			End Set
		End Property

		''' <summary>
		''' Same pattern as s_Fechahora, applied to Fechacobro.
		''' </summary>
		Public Overridable property s_Fechacobro as String
			Get
				If Me.IsColumnNull(ColumnNames.Fechacobro) then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Fechacobro)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Fechacobro)
				Else
					Me.Fechacobro = MyBase.SetDateTimeAsString(ColumnNames.Fechacobro, Value)			
				End If
			End Set
		End Property

		Public Overridable property s_Origen as String
			Get
				If Me.IsColumnNull(ColumnNames.Origen) then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Origen)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Origen)
				Else
					Me.Origen = MyBase.SetIntegerAsString(ColumnNames.Origen, Value)			
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text goes through GetDecimalAsString and SetDecimalAsString. An empty value
		''' stores null, never zero.
		''' </summary>
		Public Overridable property s_Valor as String
			Get
				If Me.IsColumnNull(ColumnNames.Valor) then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Valor)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)			
				End If
			End Set
		End Property

		''' <summary>
		''' Works like s_Valor for Devuelta. The two decimal columns are independent; nothing here
		''' relates one to the other.
		''' </summary>
		Public Overridable property s_Devuelta as String
			Get
				If Me.IsColumnNull(ColumnNames.Devuelta) then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Devuelta)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Devuelta)
				Else
					Me.Devuelta = MyBase.SetDecimalAsString(ColumnNames.Devuelta, Value)			
				End If
			End Set
		End Property

		''' <summary>
		''' Anulado is an integer column, so its string form goes through the integer helpers, with
		''' "" meaning null.
		''' </summary>
		Public Overridable property s_Anulado as String
			Get
				If Me.IsColumnNull(ColumnNames.Anulado) then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Anulado)
				Else
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)			
				End If
			End Set
		End Property

		Public Overridable property s_Consignacion as String
			Get
				If Me.IsColumnNull(ColumnNames.Consignacion) then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Consignacion)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Consignacion)
				Else
					Me.Consignacion = MyBase.SetStringAsString(ColumnNames.Consignacion, Value)			
				End If
			End Set
		End Property

		''' <summary>
		''' Integer conversions as for s_Id, applied to Saldo_inicial.
		''' </summary>
		Public Overridable property s_Saldo_inicial as String
			Get
				If Me.IsColumnNull(ColumnNames.Saldo_inicial) then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Saldo_inicial)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Saldo_inicial)
				Else
					Me.Saldo_inicial = MyBase.SetIntegerAsString(ColumnNames.Saldo_inicial, Value)			
				End If
			End Set
		End Property

		Public Overridable property s_Terminal as String
			Get
				If Me.IsColumnNull(ColumnNames.Terminal) then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Terminal)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Terminal)
				Else
					Me.Terminal = MyBase.SetStringAsString(ColumnNames.Terminal, Value)			
				End If
			End Set
		End Property

		Public Overridable property s_Espera as String
			Get
				If Me.IsColumnNull(ColumnNames.Espera) then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Espera)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.Espera)
				Else
					Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, Value)			
				End If
			End Set
		End Property

		''' <summary>
		''' ZONA is one of the two upper-case column names, and its ColumnNames key is "ZONA"
		''' exactly.
		''' </summary>
		Public Overridable property s_ZONA as String
			Get
				If Me.IsColumnNull(ColumnNames.ZONA) then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.ZONA)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.ZONA)
				Else
					Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)			
				End If
			End Set
		End Property

		''' <summary>
		''' Same DateTime null handling as s_Fechahora, keyed by the upper-case column name
		''' FECHACREACION.
		''' </summary>
		Public Overridable property s_FECHACREACION as String
			Get
				If Me.IsColumnNull(ColumnNames.FECHACREACION) then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
				End If
			End Get
			Set(ByVal Value as String)
				If String.Empty = value then
					Me.SetColumnNull(ColumnNames.FECHACREACION)
				Else
					Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)			
				End If
			End Set
		End Property


	#End Region  

	Protected Overrides Function GetInsertCommand() As IDbCommand
		
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_formaspago_2000Insert]" 
    
		CreateParameters(cmd)		
			
		Dim p As SqlParameter
		' The lookup by name needs CreateParameters to have added @Id; SqlParameterCollection's
		' name indexer throws if the name is missing. Because the parameter keeps SourceColumn
		' "id", a data adapter running this command with the default UpdatedRowSource copies the
		' value the procedure writes to @Id back into the row.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output
	
		Return cmd
	
	End Function	
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_formaspago_2000Update]" 

		CreateParameters(cmd)		
		
   		Return cmd
	
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_formaspago_2000Delete]" 

		Dim p As SqlParameter
		' A fresh SqlParameter from Parameters.Id. It could not be reused from another command's
		' collection, because an SqlParameter may belong to only one collection at a time.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	

	''' <summary>
	''' Adds one parameter per column, each bound to its DataRow column by SourceColumn and read
	''' from the Current version. SqlClient binds stored-procedure parameters by name, so the order
	''' here need not match the procedure. A new column needs entries here and in Parameters,
	''' ColumnNames and PropertyNames.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tipo)
		p.SourceColumn = ColumnNames.Tipo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fechahora)
		p.SourceColumn = ColumnNames.Fechahora
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Formapago)
		p.SourceColumn = ColumnNames.Formapago
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cheque)
		p.SourceColumn = ColumnNames.Cheque
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Entidad)
		p.SourceColumn = ColumnNames.Entidad
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fechacobro)
		p.SourceColumn = ColumnNames.Fechacobro
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Origen)
		p.SourceColumn = ColumnNames.Origen
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Devuelta)
		p.SourceColumn = ColumnNames.Devuelta
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Consignacion)
		p.SourceColumn = ColumnNames.Consignacion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Saldo_inicial)
		p.SourceColumn = ColumnNames.Saldo_inicial
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Terminal)
		p.SourceColumn = ColumnNames.Terminal
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current


	End Sub	

	''' <summary>
	''' Each property builds a new SqlParameter on every read rather than returning a shared one.
	''' Commands, where parameters and the LoadByPrimaryKey dictionary each take their own copy, and
	''' adding one instance to a second collection would throw. Sizes are character lengths for Char
	''' and VarChar and 0 for fixed-size types.
	''' </summary>
	Protected class Parameters 
	
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Size 12 caps the characters sent for Numero. For example, a 15-character value
				' reaches the database cut to 12.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Tipo As SqlParameter
			Get
				Return New SqlParameter("@Tipo", SqlDbType.Char, 1)
			End Get
		End Property

		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property

		Public Shared ReadOnly Property Fechahora As SqlParameter
			Get
				Return New SqlParameter("@Fechahora", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Formapago As SqlParameter
			Get
				Return New SqlParameter("@Formapago", SqlDbType.Char, 2)
			End Get
		End Property

		Public Shared ReadOnly Property Cheque As SqlParameter
			Get
				' VarChar 8, so check numbers longer than eight characters do not reach the
				' database in full.
				Return New SqlParameter("@Cheque", SqlDbType.VarChar, 8)
			End Get
		End Property

		Public Shared ReadOnly Property Entidad As SqlParameter
			Get
				Return New SqlParameter("@Entidad", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Fechacobro As SqlParameter
			Get
				Return New SqlParameter("@Fechacobro", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Origen As SqlParameter
			Get
				Return New SqlParameter("@Origen", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Created with size 0 and no precision or scale set here, so this code leaves
				' those to the base and to the database.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Devuelta As SqlParameter
			Get
				Return New SqlParameter("@Devuelta", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Consignacion As SqlParameter
			Get
				Return New SqlParameter("@Consignacion", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Saldo_inicial As SqlParameter
			Get
				Return New SqlParameter("@Saldo_inicial", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Terminal As SqlParameter
			Get
				Return New SqlParameter("@Terminal", SqlDbType.VarChar, 4)
			End Get
		End Property

		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property

	End Class

	#Region "ColumnNames"
	''' <summary>
	''' Column names exactly as they appear in the loaded data. Most are lower-case, but ZONA and
	''' FECHACREACION are upper-case, and lookups against these names are case-sensitive.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "id"
		Public Const Numero As String = "numero"
		Public Const Tipo As String = "tipo"
		Public Const Mes As String = "mes"
		Public Const Fechahora As String = "fechahora"
		Public Const Formapago As String = "formapago"
		Public Const Cheque As String = "cheque"
		Public Const Entidad As String = "entidad"
		Public Const Fechacobro As String = "fechacobro"
		Public Const Origen As String = "origen"
		Public Const Valor As String = "valor"
		Public Const Devuelta As String = "devuelta"
		Public Const Anulado As String = "anulado"
		Public Const Consignacion As String = "consignacion"
		Public Const Saldo_inicial As String = "saldo_inicial"
		Public Const Terminal As String = "terminal"
		Public Const Espera As String = "espera"
		Public Const ZONA As String = "ZONA"
		Public Const FECHACREACION As String = "FECHACREACION"

		''' <summary>
		''' Builds a shared column-to-property Hashtable on first call and reuses it afterwards.
		''' Lookup is case-sensitive, and an unknown name returns Nothing rather than throwing. For
		''' example, "saldo_inicial" gives "Saldo_inicial", but "zona" gives Nothing because the key
		''' is "ZONA".
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Id) = _formaspago_2000.PropertyNames.Id
				ht(Numero) = _formaspago_2000.PropertyNames.Numero
				ht(Tipo) = _formaspago_2000.PropertyNames.Tipo
				ht(Mes) = _formaspago_2000.PropertyNames.Mes
				ht(Fechahora) = _formaspago_2000.PropertyNames.Fechahora
				ht(Formapago) = _formaspago_2000.PropertyNames.Formapago
				ht(Cheque) = _formaspago_2000.PropertyNames.Cheque
				ht(Entidad) = _formaspago_2000.PropertyNames.Entidad
				ht(Fechacobro) = _formaspago_2000.PropertyNames.Fechacobro
				ht(Origen) = _formaspago_2000.PropertyNames.Origen
				ht(Valor) = _formaspago_2000.PropertyNames.Valor
				ht(Devuelta) = _formaspago_2000.PropertyNames.Devuelta
				ht(Anulado) = _formaspago_2000.PropertyNames.Anulado
				ht(Consignacion) = _formaspago_2000.PropertyNames.Consignacion
				ht(Saldo_inicial) = _formaspago_2000.PropertyNames.Saldo_inicial
				ht(Terminal) = _formaspago_2000.PropertyNames.Terminal
				ht(Espera) = _formaspago_2000.PropertyNames.Espera
				ht(ZONA) = _formaspago_2000.PropertyNames.ZONA
				ht(FECHACREACION) = _formaspago_2000.PropertyNames.FECHACREACION

			End If
			
			' A missing key makes the Hashtable return Nothing, and CType of Nothing to String
			' stays Nothing, so callers must check the result.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared across every instance and subclass. It is filled once by the first ToPropertyName
		''' call and never cleared.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		

	End Class	
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Names of the typed column properties. ToColumnName reverses ColumnNames.ToPropertyName
	''' through its own shared table.
	''' </summary>
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"
		Public Const Tipo As String = "Tipo"
		Public Const Mes As String = "Mes"
		Public Const Fechahora As String = "Fechahora"
		Public Const Formapago As String = "Formapago"
		Public Const Cheque As String = "Cheque"
		Public Const Entidad As String = "Entidad"
		Public Const Fechacobro As String = "Fechacobro"
		Public Const Origen As String = "Origen"
		Public Const Valor As String = "Valor"
		Public Const Devuelta As String = "Devuelta"
		Public Const Anulado As String = "Anulado"
		Public Const Consignacion As String = "Consignacion"
		Public Const Saldo_inicial As String = "Saldo_inicial"
		Public Const Terminal As String = "Terminal"
		Public Const Espera As String = "Espera"
		Public Const ZONA As String = "ZONA"
		Public Const FECHACREACION As String = "FECHACREACION"

		''' <summary>
		''' Same lazy, case-sensitive lookup as ToPropertyName, in the other direction. For example,
		''' "Saldo_inicial" gives "saldo_inicial", while "saldo_inicial" gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Id) = _formaspago_2000.ColumnNames.Id
				ht(Numero) = _formaspago_2000.ColumnNames.Numero
				ht(Tipo) = _formaspago_2000.ColumnNames.Tipo
				ht(Mes) = _formaspago_2000.ColumnNames.Mes
				ht(Fechahora) = _formaspago_2000.ColumnNames.Fechahora
				ht(Formapago) = _formaspago_2000.ColumnNames.Formapago
				ht(Cheque) = _formaspago_2000.ColumnNames.Cheque
				ht(Entidad) = _formaspago_2000.ColumnNames.Entidad
				ht(Fechacobro) = _formaspago_2000.ColumnNames.Fechacobro
				ht(Origen) = _formaspago_2000.ColumnNames.Origen
				ht(Valor) = _formaspago_2000.ColumnNames.Valor
				ht(Devuelta) = _formaspago_2000.ColumnNames.Devuelta
				ht(Anulado) = _formaspago_2000.ColumnNames.Anulado
				ht(Consignacion) = _formaspago_2000.ColumnNames.Consignacion
				ht(Saldo_inicial) = _formaspago_2000.ColumnNames.Saldo_inicial
				ht(Terminal) = _formaspago_2000.ColumnNames.Terminal
				ht(Espera) = _formaspago_2000.ColumnNames.Espera
				ht(ZONA) = _formaspago_2000.ColumnNames.ZONA
				ht(FECHACREACION) = _formaspago_2000.ColumnNames.FECHACREACION

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Separate from ColumnNames.ht, so each direction is built on its own first use.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		

	End Class	
	#End Region
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, one per column, each formed by prefixing the property
	''' name with s_. There is no lookup function, so these constants must be kept in step with the
	''' s_ properties by hand.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Numero As String = "s_Numero"
		Public Const Tipo As String = "s_Tipo"
		Public Const Mes As String = "s_Mes"
		Public Const Fechahora As String = "s_Fechahora"
		Public Const Formapago As String = "s_Formapago"
		Public Const Cheque As String = "s_Cheque"
		Public Const Entidad As String = "s_Entidad"
		Public Const Fechacobro As String = "s_Fechacobro"
		Public Const Origen As String = "s_Origen"
		Public Const Valor As String = "s_Valor"
		Public Const Devuelta As String = "s_Devuelta"
		Public Const Anulado As String = "s_Anulado"
		Public Const Consignacion As String = "s_Consignacion"
		Public Const Saldo_inicial As String = "s_Saldo_inicial"
		Public Const Terminal As String = "s_Terminal"
		Public Const Espera As String = "s_Espera"
		Public Const ZONA As String = "s_ZONA"
		Public Const FECHACREACION As String = "s_FECHACREACION"

	End Class
	#End Region		
	
End Class
