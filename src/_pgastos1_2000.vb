' Maps one database table onto an entity built on the dOOdads SqlClientEntity base, giving typed
' and text accessors over its fifteen columns, stored-procedure commands for insert, update and
' delete, and loaders that fill the entity from stored procedures. Query conditions flow from the
' Where and Aggregate properties into clause objects. Their column properties create
' WhereParameter or AggregateParameter objects and register them with the entity's Query. Column
' names, property names and SqlParameter definitions sit in the nested ColumnNames, PropertyNames
' and Parameters classes, which the rest of the class reads, so each column is named in one place.
' The class is MustInherit, so a concrete subclass supplies the instance used at run time, and
' FlushData drops both clause caches so the next query starts from fresh clause objects.
#Region ".NET Base Class Namespace Imports"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region	

''' <summary>
''' The column accessors are Overridable, so a derived class can wrap a column's get or set. The
''' clause, command and loader code does not go through those properties: it names columns via
''' ColumnNames and Parameters, so an override does not change which columns a query or command
''' touches.
''' </summary>
Public MustInherit Class _pgastos1_2000
	Inherits SqlClientEntity

	''' <summary>
	''' Both strings are the table name handed to the base class, one as the source to query and one
	''' for mapping. Renaming the table means changing both, and also the stored procedure names
	''' used below.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "pgastos1_2000"
		Me.MappingName = "pgastos1_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds one entity's query conditions. Its column properties each cache a single
    ''' WhereParameter, while TearOff hands out a new one on every read. Both routes register what
    ''' they create with the entity's Query, so a condition is part of the query from the moment its
    ''' property is first read, even before a value is set on it.
    ''' </summary>
    Public Class WhereClause

		''' <summary>
		''' The clause is tied to this one entity for its whole life. Only the entity's Where
		''' property creates one here, passing Me.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created on first use and then reused, so all tear-off reads on this clause go through
		''' the same TearOffWhereParameter bound to it.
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
		''' Each property here builds a new WhereParameter from the column name and a fresh
		''' SqlParameter, adds it to the entity's Query and returns it, with no caching. Reading
		''' TearOff.Fecha twice therefore adds two separate conditions on the same column, each with
		''' its own value, such as two bounds on one date.
		''' </summary>
		Public class TearOffWhereParameter

			''' <summary>
			''' Keeps the owning clause so the properties can reach its private _entity, which a
			''' type nested inside WhereClause may read.
			''' </summary>
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Parameters.Numero returns a new SqlParameter on each call, so this condition
					' shares no parameter object with any other condition or command.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
					' Registration happens here, inside the getter, so merely reading the property
					' adds a condition to the query.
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

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Vencimiento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Vencimiento, Parameters.Vencimiento)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Factura() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Factura, Parameters.Factura)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cuentacontable() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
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

			Public ReadOnly Property Espera() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera)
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

			Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TRASLADO_PYG() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA)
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


			''' <summary>
			''' Set once by the constructor. Every tear-off property reaches the entity's Query
			''' through this clause.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' Reads TearOff.Numero only on the first access and keeps the result. Where.Numero
		''' therefore refers to one registered condition until WhereClauseReset runs, and setting
		''' its value twice changes that one condition rather than adding a second.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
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

		Public ReadOnly Property Nit() As WhereParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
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

		''' <summary>
		''' Same caching as the other columns: the first read registers a condition on
		''' cuentacontable, and later reads return that same object.
		''' </summary>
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
		''' One cache slot per column, filled lazily by the matching property. Nothing means no
		''' condition has been taken through that property since the clause was built or last reset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Vencimiento_W As WhereParameter = Nothing
		Private _Factura_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing

			''' <summary>
			''' Clears every cached condition, then flushes the Query's where parameters. Both
			''' halves are needed. Clearing only the caches would leave the old conditions in the
			''' query. Flushing only the query would leave the properties returning parameters that
			''' are no longer registered, so values set on them would not reach the query.
			''' </summary>
			Public Sub WhereClauseReset()

			_Numero_W = Nothing
			_Mes_W = Nothing
			_Anulado_W = Nothing
			_Fecha_W = Nothing
			_Nit_W = Nothing
			_Vencimiento_W = Nothing
			_Factura_W = Nothing
			_Cuentacontable_W = Nothing
			_Valor_W = Nothing
			_Espera_W = Nothing
			_FECHACREACION_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_TRASLADO_PYG_W = Nothing
			_NUM_DOC_ESPERA_W = Nothing
			_ZONA_W = Nothing
				' The flush also removes conditions added through TearOff, which this clause never
				' cached and so cannot clear one by one.
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
		''' <summary>
		''' The entity whose Query receives every condition built by this clause and its tear-off.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' Created lazily by the TearOff property and kept for the life of this clause.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
    End Class	

    ''' <summary>
    ''' Built on first read with this entity and kept in _whereClause until FlushData sets that
    ''' field back to Nothing. After that, the next read starts a new clause with empty caches.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
      		Return _whereClause
      	End Get
    End Property

	Private _whereClause as WhereClause = Nothing	
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates. The column properties cache one AggregateParameter each,
    ''' TearOff creates a new one on every read, and each one is registered with the entity's Query
    ''' through AddAggregateParameter when it is created.
    ''' </summary>
    Public Class AggregateClause

		''' <summary>
		''' Bound to this entity for the clause's lifetime. The Aggregate property is the only code
		''' here that creates one.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created once per clause and reused, like the where tear-off.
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
		''' Every property creates a fresh AggregateParameter and registers it. Reading
		''' TearOff.Valor twice therefore yields two aggregate entries over the same column, each of
		''' which can be set up independently.
		''' </summary>
		Public class TearOffAggregateParameter

		''' <summary>
		''' Holds the owning clause so the properties can reach its private _entity through the
		''' nesting.
		''' </summary>
		Public Sub New(ByVal clause As AggregateClause)
			Me._clause = clause
		End Sub

		Public ReadOnly Property Numero() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
				' The entry joins the Query as soon as the getter runs, whether or not the caller
				' goes on to use the returned object.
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

		Public ReadOnly Property Nit() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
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


			''' <summary>
			''' Fixed by the constructor. It links every aggregate tear-off back to the owning
			''' entity's Query.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Cached on first read like the where properties, so repeated reads of Aggregate.Numero
		''' return the one entry registered with the Query.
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

		Public ReadOnly Property Nit() As AggregateParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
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

		Public ReadOnly Property Cuentacontable() As AggregateParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
			End Get
		End Property

		''' <summary>
		''' The first read registers one aggregate entry on valor. Further reads reuse it until
		''' AggregateClauseReset clears the slot.
		''' </summary>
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
		''' Per-column cache of aggregate entries. Nothing means the column has no cached entry
		''' since the clause was built or last reset.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Vencimiento_W As AggregateParameter = Nothing
		Private _Factura_W As AggregateParameter = Nothing
		Private _Cuentacontable_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing

			''' <summary>
			''' Clears the cached aggregate entries, then flushes the Query's aggregate parameters,
			''' keeping cache and query in step for the same reason as WhereClauseReset. Where
			''' conditions are left as they are.
			''' </summary>
			Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Vencimiento_W = Nothing
		_Factura_W = Nothing
		_Cuentacontable_W = Nothing
		_Valor_W = Nothing
		_Espera_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

			End Sub
	
		''' <summary>
		''' The entity whose Query collects the aggregate entries.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	

    ''' <summary>
    ''' Lazily creates one AggregateClause per entity. FlushData sets it back to Nothing so the next
    ''' read starts clean.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
      		Return _aggregateClause
      	End Get
    End Property

	Private _aggregateClause as AggregateClause = Nothing	
#End Region	

	''' <summary>
	''' The base class obtains its insert command here. It is a stored procedure whose name is the
	''' schema prefix followed by the procedure name, wrapped in one pair of brackets, with every
	''' column bound by CreateParameters.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' The brackets enclose the prefix and the procedure name together, so both must form the
		' name the database expects for the procedure.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pgastos1_2000Insert]" 
	
		' Call CreateParameters to save some typing
		CreateParameters(cmd)

		Return cmd
	
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pgastos1_2000Update]" 
	
		' Call CreateParameters to save some typing
		CreateParameters(cmd)

		Return cmd
	
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pgastos1_2000Delete]" 
	
		Dim p As SqlParameter
		' A new SqlParameter from Parameters, because one already held by another command's
		' collection could not be added here.
		p = cmd.Parameters.Add(Parameters.Numero)
		' SourceColumn lets a data adapter fill the parameter from the numero column of the row
		' being saved.
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column, each a new SqlParameter from Parameters, with SourceColumn
	''' naming the DataTable column and SourceVersion Current. A data adapter therefore takes each
	''' value from the current version of the row being saved. Adding a column to the table means
	''' adding a block here, a Parameters property, a ColumnNames constant and typed and text
	''' accessors.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd as SqlClient.SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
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

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Vencimiento)
		p.SourceColumn = ColumnNames.Vencimiento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Factura)
		p.SourceColumn = ColumnNames.Factura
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

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char,12)
			End Get
		End Property

		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char,6)
			End Get
		End Property

		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' Int and DateTime are fixed-size types, so the size of 0 passed here for them
				' carries no length. Only the Char and VarChar parameters give a real one.
				Return New SqlParameter("@Anulado", SqlDbType.Int,0)
			End Get
		End Property

		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime,0)
			End Get
		End Property

		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				Return New SqlParameter("@Nit", SqlDbType.Char,20)
			End Get
		End Property

		Public Shared ReadOnly Property Vencimiento As SqlParameter
			Get
				Return New SqlParameter("@Vencimiento", SqlDbType.DateTime,0)
			End Get
		End Property

		''' <summary>
		''' VarChar of length 12 here, while Numero is fixed-length Char of the same length; the two
		''' differ in type, not in length.
		''' </summary>
		Public Shared ReadOnly Property Factura As SqlParameter
			Get
				Return New SqlParameter("@Factura", SqlDbType.VarChar,12)
			End Get
		End Property

		Public Shared ReadOnly Property Cuentacontable As SqlParameter
			Get
				Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar,20)
			End Get
		End Property

		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal,0)
			End Get
		End Property

		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int,0)
			End Get
		End Property

		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime,0)
			End Get
		End Property

		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char,8)
			End Get
		End Property

		Public Shared ReadOnly Property TRASLADO_PYG As SqlParameter
			Get
				Return New SqlParameter("@TRASLADO_PYG", SqlDbType.Int,0)
			End Get
		End Property

		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar,12)
			End Get
		End Property

		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char,3)
			End Get
		End Property

	End Class	

	''' <summary>
	''' Only forwards to the base AddNew. Neither clause cache is touched, so conditions already
	''' built stay in place across a new row.
	''' </summary>
	Public Overloads Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
	
	''' <summary>
	''' Drops both clause objects before the base flush. The next Where or Aggregate read then
	''' builds a new clause whose caches are all empty, instead of returning parameter objects built
	''' before the flush.
	''' </summary>
	Public Overloads Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Passes Nothing as the parameter list because the load-all procedure is called with no
	''' arguments. The Boolean comes straight from LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parameters As ListDictionary = nothing
	
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_pgastos1_2000LoadAll]", parameters)
	
	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_pgastos1_2000.Parameters.Numero, Numero)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_pgastos1_2000LoadByPrimaryKey]", parameters)

	End Function

	#Region "Properties" 
		''' <summary>
		''' The typed accessors read and write the current row's column by name through the base Get
		''' and Set helpers. The s_ text versions further down are the ones that treat null
		''' explicitly.
		''' </summary>
		Public Overridable Property Numero As String
			Get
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

		''' <summary>
		''' Integer view of anulado. Null handling for this typed form is left to the base
		''' GetInteger and SetInteger; s_Anulado is the route that maps null to String.Empty.
		''' </summary>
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

		Public Overridable Property Nit As String
			Get
				Return MyBase.GetString(ColumnNames.Nit)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Nit, Value)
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

		Public Overridable Property Cuentacontable As String
			Get
				Return MyBase.GetString(ColumnNames.Cuentacontable)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Cuentacontable, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal view of valor, matching the Decimal parameter used for it in the commands.
		''' </summary>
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
		''' Text view of a column: a null column reads as String.Empty, and assigning String.Empty
		''' sets it to null. VB string equality treats Nothing as equal to String.Empty, so
		''' assigning Nothing also nulls the column. A non-null value whose text is empty reads the
		''' same as null, so reading it and writing it back turns it into null.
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' The base helper converts the text and returns the value, which is then
					' stored through the typed Numero property. A subclass override of Numero
					' therefore also sees values set through s_Numero.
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
		''' Non-empty text is converted to an Integer by SetIntegerAsString and stored through
		''' Anulado, so "5" ends up as 5 in the column. Text that is not a number is left to that
		''' base helper to handle.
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
		''' Reads the date through GetDateTimeAsString and writes it through SetDateTimeAsString.
		''' Any non-empty text goes to that helper, so the date format accepted is whatever it
		''' parses.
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
		''' Same pattern for the Decimal column: "" or Nothing nulls valor, and any other text is
		''' converted by SetDecimalAsString before being stored through Valor.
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
					' The converted Integer goes through the Espera property, so an override there
					' applies to text assignments too.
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

		''' <summary>
		''' Last of the text accessors, with the same empty-means-null rule for the Char(3) zona
		''' column.
		''' </summary>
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
	''' Database column names, used as the DataTable column keys by the accessors, as SourceColumn
	''' in the commands and in every where and aggregate entry. The first ten are lower case and the
	''' last five upper case, and each must match the table's column name exactly.
	''' </summary>
	Public Class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Mes As String = "mes"
		Public Const Anulado As String = "anulado"
		Public Const Fecha As String = "fecha"
		Public Const Nit As String = "nit"
		Public Const Vencimiento As String = "vencimiento"
		Public Const Factura As String = "factura"
		Public Const Cuentacontable As String = "cuentacontable"
		Public Const Valor As String = "valor"
		Public Const Espera As String = "espera"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

		''' <summary>
		''' Shared by all instances. Filled on the first ToPropertyName call and kept for the life
		''' of the application domain.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
		''' <summary>
		''' Builds the column-to-property table on its first call and reuses it afterwards. A
		''' default Hashtable compares keys case-sensitively, so ToPropertyName("numero") gives
		''' "Numero", while ToPropertyName("Numero") finds no key.
		''' </summary>
		Public Shared Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Numero) = _pgastos1_2000.PropertyNames.Numero
				ht(Mes) = _pgastos1_2000.PropertyNames.Mes
				ht(Anulado) = _pgastos1_2000.PropertyNames.Anulado
				ht(Fecha) = _pgastos1_2000.PropertyNames.Fecha
				ht(Nit) = _pgastos1_2000.PropertyNames.Nit
				ht(Vencimiento) = _pgastos1_2000.PropertyNames.Vencimiento
				ht(Factura) = _pgastos1_2000.PropertyNames.Factura
				ht(Cuentacontable) = _pgastos1_2000.PropertyNames.Cuentacontable
				ht(Valor) = _pgastos1_2000.PropertyNames.Valor
				ht(Espera) = _pgastos1_2000.PropertyNames.Espera
				ht(FECHACREACION) = _pgastos1_2000.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _pgastos1_2000.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _pgastos1_2000.PropertyNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _pgastos1_2000.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _pgastos1_2000.PropertyNames.ZONA

			End If
			
			' A missing key gives Nothing, and CType of Nothing to String stays Nothing, so an
			' unknown column name returns Nothing rather than throwing.
			Return CType(ht(columnName), String)

		End Function
	
	End Class	
	
	''' <summary>
	''' Names of the typed properties, matching the Property declarations above. ToColumnName
	''' inverts ColumnNames.ToPropertyName.
	''' </summary>
	Public Class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Mes As String = "Mes"
		Public Const Anulado As String = "Anulado"
		Public Const Fecha As String = "Fecha"
		Public Const Nit As String = "Nit"
		Public Const Vencimiento As String = "Vencimiento"
		Public Const Factura As String = "Factura"
		Public Const Cuentacontable As String = "Cuentacontable"
		Public Const Valor As String = "Valor"
		Public Const Espera As String = "Espera"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

		''' <summary>
		''' This class's own table, separate from the one in ColumnNames, filled on the first
		''' ToColumnName call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
		''' <summary>
		''' Maps a property name back to its column. For example, "Cuentacontable" gives
		''' "cuentacontable", while for the five upper-case columns both sides are the same string,
		''' so "ZONA" gives "ZONA". Lookup is case-sensitive, and an unknown name returns Nothing.
		''' </summary>
		Public Shared Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Numero) = _pgastos1_2000.ColumnNames.Numero
				ht(Mes) = _pgastos1_2000.ColumnNames.Mes
				ht(Anulado) = _pgastos1_2000.ColumnNames.Anulado
				ht(Fecha) = _pgastos1_2000.ColumnNames.Fecha
				ht(Nit) = _pgastos1_2000.ColumnNames.Nit
				ht(Vencimiento) = _pgastos1_2000.ColumnNames.Vencimiento
				ht(Factura) = _pgastos1_2000.ColumnNames.Factura
				ht(Cuentacontable) = _pgastos1_2000.ColumnNames.Cuentacontable
				ht(Valor) = _pgastos1_2000.ColumnNames.Valor
				ht(Espera) = _pgastos1_2000.ColumnNames.Espera
				ht(FECHACREACION) = _pgastos1_2000.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _pgastos1_2000.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _pgastos1_2000.ColumnNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _pgastos1_2000.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _pgastos1_2000.ColumnNames.ZONA

			End If
			
			Return CType(ht(propertyName), String)

		End Function
	
	End Class
	
	''' <summary>
	''' Names of the s_ text properties as constants, each the typed property's name prefixed with
	''' "s_", so code that refers to those properties by name can use a constant instead of a
	''' literal.
	''' </summary>
	Public Class StringPropertyNames

		Public Const Numero As String = "s_Numero"
		Public Const Mes As String = "s_Mes"
		Public Const Anulado As String = "s_Anulado"
		Public Const Fecha As String = "s_Fecha"
		Public Const Nit As String = "s_Nit"
		Public Const Vencimiento As String = "s_Vencimiento"
		Public Const Factura As String = "s_Factura"
		Public Const Cuentacontable As String = "s_Cuentacontable"
		Public Const Valor As String = "s_Valor"
		Public Const Espera As String = "s_Espera"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"

	End Class	


End Class
