' Maps rows of the TBLCUENTASXCOBRAR table onto a MyGeneration dOOdads SqlClientEntity. Typed and
' string-valued properties read and write sixteen columns of the current row, and loading,
' inserting, updating and deleting go through stored procedures whose names start with
' SchemaStoredProcedure. Filters and aggregates are built through the nested WhereClause and
' AggregateClause objects. The entity creates these lazily in Where and Aggregate, and they
' register each parameter on the entity's shared Query as soon as it is first read. The nested
' Parameters and ColumnNames classes supply the SQL parameter shapes and column names that every
' other member uses, so a column change must be made there and in the matching properties.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Being MustInherit, it is used only through a derived class, which may override the Overridable
''' properties and LoadByPrimaryKey.
''' </summary>
Public MustInherit Class _TBLCUENTASXCOBRAR
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Holds one cached WhereParameter per column for the entity passed to its constructor; the
    ''' entity is kept only as a BusinessEntity, so every registration goes through its Query.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Unlike the cached properties on WhereClause, each property here builds a fresh
        ''' WhereParameter and adds it to the query on every read, so reading Numero twice adds two
        ''' separate conditions on numero; this is the route when one column needs more than one
        ''' condition.
        ''' </summary>
        Public Class TearOffWhereParameter

            ''' <summary>
            ''' Keeps the owning clause so each property can reach the clause's entity and its
            ''' Query.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
		
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Each tear-off parameter starts with Operand.Equal and is bound to a new
					' SqlParameter from Parameters, so no two conditions share a parameter object.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' Registration happens on read, before the caller has set any value, so merely
					' evaluating this property already changes the query.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Zona() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Zona, Parameters.Zona, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Vendedor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Vendedor, Parameters.Vendedor, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Saldo_ini_mes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Saldo_ini_mes, Parameters.Saldo_ini_mes, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Debitos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Debitos, Parameters.Debitos, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Creditos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Creditos, Parameters.Creditos, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Saldo_inicial() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Saldo_inicial, Parameters.Saldo_inicial, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property TasaCambio() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TasaCambio, Parameters.TasaCambio, WhereParameter.Operand.Equal)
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


			''' <summary>
			''' Set once in the constructor and dereferenced by every property, so a Nothing clause
			''' fails on the first read.
			''' </summary>
			Private _clause as WhereClause
        End Class
#End Region	
		
		''' <summary>
		''' The first read gets a parameter from TearOff, which also adds it to the query; later
		''' reads return the same object without adding again, so setting its value twice overwrites
		''' one condition rather than adding a second. The other column properties below work the
		''' same way.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				' The Nothing check is the only guard, so after WhereClauseReset the next read
				' registers a new parameter.
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Zona() As WhereParameter 
			Get
				If _Zona_W Is Nothing Then
					_Zona_W = TearOff.Zona
				End If
				Return _Zona_W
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

		Public ReadOnly Property Nit() As WhereParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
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

		Public ReadOnly Property Vendedor() As WhereParameter 
			Get
				If _Vendedor_W Is Nothing Then
					_Vendedor_W = TearOff.Vendedor
				End If
				Return _Vendedor_W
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

		Public ReadOnly Property Saldo_ini_mes() As WhereParameter 
			Get
				If _Saldo_ini_mes_W Is Nothing Then
					_Saldo_ini_mes_W = TearOff.Saldo_ini_mes
				End If
				Return _Saldo_ini_mes_W
			End Get
		End Property

		Public ReadOnly Property Debitos() As WhereParameter 
			Get
				If _Debitos_W Is Nothing Then
					_Debitos_W = TearOff.Debitos
				End If
				Return _Debitos_W
			End Get
		End Property

		Public ReadOnly Property Creditos() As WhereParameter 
			Get
				If _Creditos_W Is Nothing Then
					_Creditos_W = TearOff.Creditos
				End If
				Return _Creditos_W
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

		Public ReadOnly Property Cuentacontable() As WhereParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
			End Get
		End Property

		Public ReadOnly Property TasaCambio() As WhereParameter 
			Get
				If _TasaCambio_W Is Nothing Then
					_TasaCambio_W = TearOff.TasaCambio
				End If
				Return _TasaCambio_W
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
		''' One cache slot per column; Nothing means no condition was registered through this
		''' property since construction or the last reset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Zona_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Vencimiento_W As WhereParameter = Nothing
		Private _Vendedor_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Saldo_ini_mes_W As WhereParameter = Nothing
		Private _Debitos_W As WhereParameter = Nothing
		Private _Creditos_W As WhereParameter = Nothing
		Private _Saldo_inicial_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _TasaCambio_W As WhereParameter = Nothing
		Private _FECHACREACION_W as WhereParameter = Nothing

		''' <summary>
		''' Clears every cache slot and then flushes the query's where parameters. Both steps belong
		''' together. If only the slots were cleared, the old conditions would stay in the query. If
		''' only the query were flushed, the properties would keep returning the flushed parameters
		''' instead of registering new ones.
		''' </summary>
		Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Zona_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Nit_W = Nothing
		_Fecha_W = Nothing
		_Vencimiento_W = Nothing
		_Vendedor_W = Nothing
		_Valor_W = Nothing
		_Saldo_ini_mes_W = Nothing
		_Debitos_W = Nothing
		_Creditos_W = Nothing
		_Saldo_inicial_W = Nothing
		_Cuentacontable_W = Nothing
		_TasaCambio_W = Nothing
		_FECHACREACION_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
        ''' <summary>
        ''' _entity is supplied once by the constructor; _tearOff is created on the first read of
        ''' TearOff.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
	
		''' <summary>
		''' Created lazily and then reused, so all cached properties share one tear-off object; it
		''' holds nothing but the clause reference, so sharing it carries no per-column state.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

    End Class
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates: the cached properties register an AggregateParameter on
    ''' the entity's Query the first time they are read, and AggregateClauseReset clears them again.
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
		
#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read creates and registers a new AggregateParameter, so reading the same column
		''' twice puts it in the aggregate list twice.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				' No operand is passed, unlike the where tear-off; the local is named where but
				' holds an aggregate parameter.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Zona() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Zona, Parameters.Zona)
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

		Public ReadOnly Property Nit() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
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

		Public ReadOnly Property Vendedor() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vendedor, Parameters.Vendedor)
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

		Public ReadOnly Property Saldo_ini_mes() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Saldo_ini_mes, Parameters.Saldo_ini_mes)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Debitos() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Debitos, Parameters.Debitos)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Creditos() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Creditos, Parameters.Creditos)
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

		Public ReadOnly Property Cuentacontable() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property TasaCambio() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TasaCambio, Parameters.TasaCambio)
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
			''' Set only in the constructor; every property reaches the entity's Query through it.
			''' </summary>
			Private _clause as AggregateClause
		End Class
#End Region	

		''' <summary>
		''' Same caching as WhereClause.Numero: registered on the first read, then the same object
		''' is returned until AggregateClauseReset; the properties for the other columns follow
		''' suit.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Zona() As AggregateParameter 
			Get
				If _Zona_W Is Nothing Then
					_Zona_W = TearOff.Zona
				End If
				Return _Zona_W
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

		Public ReadOnly Property Nit() As AggregateParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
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

		Public ReadOnly Property Vendedor() As AggregateParameter 
			Get
				If _Vendedor_W Is Nothing Then
					_Vendedor_W = TearOff.Vendedor
				End If
				Return _Vendedor_W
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

		Public ReadOnly Property Saldo_ini_mes() As AggregateParameter 
			Get
				If _Saldo_ini_mes_W Is Nothing Then
					_Saldo_ini_mes_W = TearOff.Saldo_ini_mes
				End If
				Return _Saldo_ini_mes_W
			End Get
		End Property

		Public ReadOnly Property Debitos() As AggregateParameter 
			Get
				If _Debitos_W Is Nothing Then
					_Debitos_W = TearOff.Debitos
				End If
				Return _Debitos_W
			End Get
		End Property

		Public ReadOnly Property Creditos() As AggregateParameter 
			Get
				If _Creditos_W Is Nothing Then
					_Creditos_W = TearOff.Creditos
				End If
				Return _Creditos_W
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

		Public ReadOnly Property Cuentacontable() As AggregateParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
			End Get
		End Property

		Public ReadOnly Property TasaCambio() As AggregateParameter 
			Get
				If _TasaCambio_W Is Nothing Then
					_TasaCambio_W = TearOff.TasaCambio
				End If
				Return _TasaCambio_W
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
		''' One slot per column; Nothing means the column has not been added to the aggregate since
		''' construction or the last reset.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Zona_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Vencimiento_W As AggregateParameter = Nothing
		Private _Vendedor_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Saldo_ini_mes_W As AggregateParameter = Nothing
		Private _Debitos_W As AggregateParameter = Nothing
		Private _Creditos_W As AggregateParameter = Nothing
		Private _Saldo_inicial_W As AggregateParameter = Nothing
		Private _Cuentacontable_W As AggregateParameter = Nothing
		Private _TasaCambio_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached slots and flushes only the query's aggregate parameters, leaving where
		''' conditions in place; both halves must run together for the same reason as in
		''' WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Zona_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Nit_W = Nothing
		_Fecha_W = Nothing
		_Vencimiento_W = Nothing
		_Vendedor_W = Nothing
		_Valor_W = Nothing
		_Saldo_ini_mes_W = Nothing
		_Debitos_W = Nothing
		_Creditos_W = Nothing
		_Saldo_inicial_W = Nothing
		_Cuentacontable_W = Nothing
		_TasaCambio_W = Nothing
		_FECHACREACION_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Given by the constructor and read by the tear-off through its clause reference.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	
#End Region	
	
    ''' <summary>
    ''' Created on demand by Where and Aggregate and set back to Nothing by FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
    Private _aggregateClause As AggregateClause = Nothing

	''' <summary>
	''' QuerySource and MappingName are both set to the table name for the base class to use.
	''' </summary>
	Public Sub New() 
		Me.QuerySource = "TBLCUENTASXCOBRAR"
		Me.MappingName = "TBLCUENTASXCOBRAR"
	End Sub

	''' <summary>
	''' Adds no behaviour of its own to the base AddNew.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
	
	''' <summary>
	''' The clause objects are dropped before the base data is flushed, so the next read of Where or
	''' Aggregate builds a fresh clause with empty caches; the old clause objects still refer to
	''' this entity but are no longer reachable from it.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing		
		MyBase.FlushData()
	End Sub
	
		

	''' <summary>
	''' Passes Nothing for the parameter list because the load-all procedure takes no arguments, and
	''' returns whatever the base LoadFromSql returns.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim params As ListDictionary = Nothing
		
		
    	' The procedure name is SchemaStoredProcedure followed by proc_TBLCUENTASXCOBRARLoadAll,
    	' both inside one pair of brackets; every other procedure name in this class is built the
    	' same way.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCUENTASXCOBRARLoadAll]", params, CommandType.StoredProcedure)
		
	End Function

	''' <summary>
	''' The key is the pair Numero and Mes, both passed as strings; Numero goes into a Char(12)
	''' parameter and Mes into a Char(6) one, as Parameters defines them.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String, ByVal Mes As String) As Boolean

		Dim params As ListDictionary = New ListDictionary()
		' Each key is a fresh SqlParameter from Parameters and each value is the raw argument; the
		' names must match what the stored procedure declares.
		params.Add(_TBLCUENTASXCOBRAR.Parameters.Numero, Numero)
		params.Add(_TBLCUENTASXCOBRAR.Parameters.Mes, Mes)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCUENTASXCOBRARLoadByPrimaryKey]", params, CommandType.StoredProcedure)

	End Function

	''' <summary>
	''' Insert and update both use CreateParameters, so both procedures receive all sixteen column
	''' parameters.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand

		cmd.CommandType = CommandType.StoredProcedure
    	cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCUENTASXCOBRARInsert]"
		
		CreateParameters(cmd)
		Return cmd
	
	End Function
	
	''' <summary>
	''' Same parameter set as the insert command; only the procedure name differs.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand

		cmd.CommandType = CommandType.StoredProcedure
    	cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCUENTASXCOBRARUpdate]"
	
		CreateParameters(cmd) 
		
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Delete binds only the two key columns, Numero and Mes, so the delete procedure receives only
	''' that pair to identify the row.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
    	
    cmd.CommandType = CommandType.StoredProcedure
    cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCUENTASXCOBRARDelete]"

      
    Dim p As SqlParameter
    p = cmd.Parameters.Add(Parameters.Numero)
    p.SourceColumn = ColumnNames.Numero
    ' SourceVersion Current tells the adapter to take the value from the row's current version
    ' when it runs this command.
    p.SourceVersion = DataRowVersion.Current

    p = cmd.Parameters.Add(Parameters.Mes)
    p.SourceColumn = ColumnNames.Mes
    p.SourceVersion = DataRowVersion.Current


		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column in a fixed order. Each is bound through SourceColumn to the
	''' matching name in ColumnNames, so the adapter fills values from the row being saved. A new
	''' column needs an entry here, in Parameters and in ColumnNames.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
	    Dim p As SqlParameter
		' Parameters.Numero returns a new SqlParameter on every read, which lets this command own
		' it; an SqlParameter that already belongs to one command's collection cannot be added to
		' another.
		p = cmd.Parameters.Add(Parameters.Numero)
    p.SourceColumn = ColumnNames.Numero
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Zona)
    p.SourceColumn = ColumnNames.Zona
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
    p.SourceColumn = ColumnNames.Mes
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
    p.SourceColumn = ColumnNames.Anulado
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
    p.SourceColumn = ColumnNames.Nit
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
    p.SourceColumn = ColumnNames.Fecha
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Vencimiento)
    p.SourceColumn = ColumnNames.Vencimiento
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Vendedor)
    p.SourceColumn = ColumnNames.Vendedor
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
    p.SourceColumn = ColumnNames.Valor
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Saldo_ini_mes)
    p.SourceColumn = ColumnNames.Saldo_ini_mes
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Debitos)
    p.SourceColumn = ColumnNames.Debitos
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Creditos)
    p.SourceColumn = ColumnNames.Creditos
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Saldo_inicial)
    p.SourceColumn = ColumnNames.Saldo_inicial
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cuentacontable)
    p.SourceColumn = ColumnNames.Cuentacontable
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TasaCambio)
    p.SourceColumn = ColumnNames.TasaCambio
    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHACREACION)
    p.SourceColumn = ColumnNames.FECHACREACION
    p.SourceVersion = DataRowVersion.Current

			
	End Sub
	
	#Region "Parameters"
	''' <summary>
	''' Each shared property builds a new SqlParameter with the name, type and size the stored
	''' procedures expect; nothing is cached, so callers always get an unowned object.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Char(12) is fixed length: a char column stores a shorter value padded with
				' spaces, so a six-character number such as A12345 is stored as A12345 followed by
				' six spaces.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Zona As SqlParameter
			Get
				Return New SqlParameter("@Zona", SqlDbType.Char, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' Size 0 on fixed-width types such as Int and DateTime leaves the size to the type
				' itself.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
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
		
		Public Shared ReadOnly Property Vendedor As SqlParameter
			Get
				Return New SqlParameter("@Vendedor", SqlDbType.Char, 4)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Decimal parameters are created without Precision or Scale, so those stay at the
				' SqlParameter defaults.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Saldo_ini_mes As SqlParameter
			Get
				Return New SqlParameter("@Saldo_ini_mes", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Debitos As SqlParameter
			Get
				Return New SqlParameter("@Debitos", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Creditos As SqlParameter
			Get
				Return New SqlParameter("@Creditos", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Saldo_inicial As SqlParameter
			Get
				' Saldo_inicial is an Int parameter, matching the Integer property below, while
				' Saldo_ini_mes, Debitos and Creditos are Decimal.
				Return New SqlParameter("@Saldo_inicial", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cuentacontable As SqlParameter
			Get
				' Cuentacontable is the only VarChar here; every other text parameter is
				' fixed-length Char.
				Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property TasaCambio As SqlParameter
			Get
				Return New SqlParameter("@TasaCambio", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property
		
	End Class
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Column names as the row stores them; most are lower-case, but TasaCambio and FECHACREACION
	''' keep their own case.
	''' </summary>
	Public class ColumnNames
	
		Public Const Numero As String = "numero"
		Public Const Zona As String = "zona"
		Public Const Mes As String = "mes"
		Public Const Anulado As String = "anulado"
		Public Const Nit As String = "nit"
		Public Const Fecha As String = "fecha"
		Public Const Vencimiento As String = "vencimiento"
		Public Const Vendedor As String = "vendedor"
		Public Const Valor As String = "valor"
		Public Const Saldo_ini_mes As String = "saldo_ini_mes"
		Public Const Debitos As String = "debitos"
		Public Const Creditos As String = "creditos"
		Public Const Saldo_inicial As String = "saldo_inicial"
		Public Const Cuentacontable As String = "cuentacontable"
		''' <summary>
		''' These two match their property names exactly, so both lookup tables map them to
		''' themselves.
		''' </summary>
		Public Const TasaCambio As String = "TasaCambio"
		Public Const FECHACREACION As String = "FECHACREACION"

		Shared Private ht As Hashtable = Nothing    
		''' <summary>
		''' Fills the shared table on the first call and then maps a column name to its property
		''' name. The Hashtable compares keys case-sensitively, so ToPropertyName("numero") gives
		''' "Numero", while ToPropertyName("Numero") finds no entry and returns Nothing, as any
		''' unknown name does.
		''' </summary>
		Public Overloads Shared Function ToPropertyName(ByVal columnName As String) As String
			If ht Is Nothing Then
				ht = new Hashtable
				
				ht(Numero) = "Numero"
				ht(Zona) = "Zona"
				ht(Mes) = "Mes"
				ht(Anulado) = "Anulado"
				ht(Nit) = "Nit"
				ht(Fecha) = "Fecha"
				ht(Vencimiento) = "Vencimiento"
				ht(Vendedor) = "Vendedor"
				ht(Valor) = "Valor"
				ht(Saldo_ini_mes) = "Saldo_ini_mes"
				ht(Debitos) = "Debitos"
				ht(Creditos) = "Creditos"
				ht(Saldo_inicial) = "Saldo_inicial"
				ht(Cuentacontable) = "Cuentacontable"
				ht(TasaCambio) = "TasaCambio"
				ht(FECHACREACION) = "FECHACREACION"

			End If
			' A missing key gives Nothing from the Hashtable, and CType passes it through as a
			' Nothing string without raising.
			return CType(ht(columnName),String)
		End Function

	End Class	
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Names of the typed properties; ToColumnName below is the reverse of
	''' ColumnNames.ToPropertyName.
	''' </summary>
	Public class PropertyNames
	
		Public Const Numero As String = "Numero"
		Public Const Zona As String = "Zona"
		Public Const Mes As String = "Mes"
		Public Const Anulado As String = "Anulado"
		Public Const Nit As String = "Nit"
		Public Const Fecha As String = "Fecha"
		Public Const Vencimiento As String = "Vencimiento"
		Public Const Vendedor As String = "Vendedor"
		Public Const Valor As String = "Valor"
		Public Const Saldo_ini_mes As String = "Saldo_ini_mes"
		Public Const Debitos As String = "Debitos"
		Public Const Creditos As String = "Creditos"
		Public Const Saldo_inicial As String = "Saldo_inicial"
		Public Const Cuentacontable As String = "Cuentacontable"
		Public Const TasaCambio As String = "TasaCambio"
		Public Const FECHACREACION As String = "FECHACREACION"

		Shared Private ht As Hashtable = Nothing    
		''' <summary>
		''' Fills its own shared table, separate from the one in ColumnNames, on the first call;
		''' lookups are case-sensitive, so ToColumnName("Saldo_inicial") gives "saldo_inicial",
		''' while "saldo_inicial" or any unknown name gives Nothing.
		''' </summary>
		Public Overloads Shared Function ToColumnName(ByVal propertyName As String) As String
			If ht Is Nothing Then
				ht = new Hashtable
				
				ht(Numero) = "numero"
				ht(Zona) = "zona"
				ht(Mes) = "mes"
				ht(Anulado) = "anulado"
				ht(Nit) = "nit"
				ht(Fecha) = "fecha"
				ht(Vencimiento) = "vencimiento"
				ht(Vendedor) = "vendedor"
				ht(Valor) = "valor"
				ht(Saldo_ini_mes) = "saldo_ini_mes"
				ht(Debitos) = "debitos"
				ht(Creditos) = "creditos"
				ht(Saldo_inicial) = "saldo_inicial"
				ht(Cuentacontable) = "cuentacontable"
				ht(TasaCambio) = "TasaCambio"
				ht(FECHACREACION) = "FECHACREACION"

			End If
			return CType(ht(propertyName),String)
		End Function

	End Class	
	#End Region		
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, for code that must refer to those members by text.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const Numero As String = "s_Numero"
		Public Const Zona As String = "s_Zona"
		Public Const Mes As String = "s_Mes"
		Public Const Anulado As String = "s_Anulado"
		Public Const Nit As String = "s_Nit"
		Public Const Fecha As String = "s_Fecha"
		Public Const Vencimiento As String = "s_Vencimiento"
		Public Const Vendedor As String = "s_Vendedor"
		Public Const Valor As String = "s_Valor"
		Public Const Saldo_ini_mes As String = "s_Saldo_ini_mes"
		Public Const Debitos As String = "s_Debitos"
		Public Const Creditos As String = "s_Creditos"
		Public Const Saldo_inicial As String = "s_Saldo_inicial"
		Public Const Cuentacontable As String = "s_Cuentacontable"
		Public Const TasaCambio As String = "s_TasaCambio"
		Public Const FECHACREACION As String = "s_FECHACREACION"

	End Class	
	#End Region		
	
	''' <summary>
	''' The typed accessors read and write the current row through the base class by column name.
	''' What a getter gives for a null column is decided by the base Get methods, so check
	''' IsColumnNull or use the s_ properties when null matters.
	''' </summary>
	Public Overridable Property Numero As String
		Get
			Return MyBase.GetString(ColumnNames.Numero)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Numero, Value)
		End Set
	End Property

	Public Overridable Property Zona As String
		Get
			Return MyBase.GetString(ColumnNames.Zona)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Zona, Value)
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
	''' Integer-typed, matching the Int parameter; s_Anulado is its text view.
	''' </summary>
	Public Overridable Property Anulado As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Anulado)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Anulado, Value)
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

	''' <summary>
	''' Fecha, Vencimiento and FECHACREACION are the DateTime columns, each backed by a DateTime
	''' parameter.
	''' </summary>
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

	Public Overridable Property Vendedor As String
		Get
			Return MyBase.GetString(ColumnNames.Vendedor)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Vendedor, Value)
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

	Public Overridable Property Saldo_ini_mes As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Saldo_ini_mes)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Saldo_ini_mes, Value)
		End Set
	End Property

	Public Overridable Property Debitos As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Debitos)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Debitos, Value)
		End Set
	End Property

	Public Overridable Property Creditos As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Creditos)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Creditos, Value)
		End Set
	End Property

	''' <summary>
	''' Integer, unlike the Decimal amount properties around it, so any fractional value has no
	''' place in this column through this property.
	''' </summary>
	Public Overridable Property Saldo_inicial As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Saldo_inicial)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Saldo_inicial, Value)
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

	Public Overridable Property TasaCambio As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.TasaCambio)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.TasaCambio, Value)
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


	#Region "String Properties"

	''' <summary>
	''' Text view of the column. A null column reads as the empty string, and assigning the empty
	''' string sets the column null. Other text is converted by the base SetStringAsString and
	''' stored through the typed Numero property. Every s_ property below follows this pattern.
	''' </summary>
	Public Overridable Property s_Numero As String
		Get
			If Me.IsColumnNull(ColumnNames.Numero) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Numero)
			End If
		End Get
		Set(ByVal Value As String)
			' VB's = on strings treats Nothing as equal to String.Empty, so assigning Nothing also
			' nulls the column; the value is not trimmed, so a single space is stored as text
			' rather than as null.
			If String.Empty = value Then
				' SetColumnNull writes the row directly, so an override of Numero in a derived
				' class is not called on this path.
				Me.SetColumnNull(ColumnNames.Numero)
			Else
				' The typed setter runs last with the converted value, so an override of Numero
				' sees every non-empty assignment made through s_Numero.
				Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Zona As String
		Get
			If Me.IsColumnNull(ColumnNames.Zona) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Zona)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Zona)
			Else
				Me.Zona = MyBase.SetStringAsString(ColumnNames.Zona, Value)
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
	''' Same null mapping for an Integer column: empty text clears it, otherwise the base
	''' SetIntegerAsString turns the text into the Integer assigned to Anulado.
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

	Public Overridable Property s_Nit As String
		Get
			If Me.IsColumnNull(ColumnNames.Nit) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Nit)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Nit)
			Else
				Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Dates travel as text through GetDateTimeAsString and SetDateTimeAsString, so those base
	''' methods decide the text format.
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

	Public Overridable Property s_Vendedor As String
		Get
			If Me.IsColumnNull(ColumnNames.Vendedor) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Vendedor)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Vendedor)
			Else
				Me.Vendedor = MyBase.SetStringAsString(ColumnNames.Vendedor, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Decimal columns convert through GetDecimalAsString and SetDecimalAsString; the empty-string
	''' rule for null is unchanged.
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

	Public Overridable Property s_Saldo_ini_mes As String
		Get
			If Me.IsColumnNull(ColumnNames.Saldo_ini_mes) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Saldo_ini_mes)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Saldo_ini_mes)
			Else
				Me.Saldo_ini_mes = MyBase.SetDecimalAsString(ColumnNames.Saldo_ini_mes, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Debitos As String
		Get
			If Me.IsColumnNull(ColumnNames.Debitos) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Debitos)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Debitos)
			Else
				Me.Debitos = MyBase.SetDecimalAsString(ColumnNames.Debitos, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Creditos As String
		Get
			If Me.IsColumnNull(ColumnNames.Creditos) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Creditos)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Creditos)
			Else
				Me.Creditos = MyBase.SetDecimalAsString(ColumnNames.Creditos, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Converted as an integer, like s_Anulado, because Saldo_inicial is an Integer column.
	''' </summary>
	Public Overridable Property s_Saldo_inicial As String
		Get
			If Me.IsColumnNull(ColumnNames.Saldo_inicial) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Saldo_inicial)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Saldo_inicial)
			Else
				Me.Saldo_inicial = MyBase.SetIntegerAsString(ColumnNames.Saldo_inicial, Value)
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
	''' Same Decimal conversion as s_Valor, for the column named TasaCambio.
	''' </summary>
	Public Overridable Property s_TasaCambio As String
		Get
			If Me.IsColumnNull(ColumnNames.TasaCambio) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.TasaCambio)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.TasaCambio)
			Else
				Me.TasaCambio = MyBase.SetDecimalAsString(ColumnNames.TasaCambio, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same DateTime conversion as s_Fecha, for the upper-case FECHACREACION column.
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


	#End Region  	

	#Region "Where Clause"
	''' <summary>
	''' Created on the first read with this entity and reused until FlushData sets it back to
	''' Nothing; conditions added through it stay on the Query until WhereClauseReset flushes them.
	''' </summary>
	Public ReadOnly Property Where() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If

			Return _whereClause
		End Get
	End Property
	#End Region
	
	#Region "Aggregate Clause"
	''' <summary>
	''' Created on the first read and reused until FlushData, in the same way as Where; columns
	''' added through it stay on the Query until AggregateClauseReset flushes them.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If

			Return _aggregateClause
		End Get
	End Property
	#End Region	

End Class
