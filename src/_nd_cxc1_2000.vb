' Maps rows of the nd_cxc1_2000 table onto a MustInherit dOOdads SqlClientEntity. Each of the
' thirteen columns is exposed twice: as a typed property, and as an s_ string property that turns
' an empty string into a database null. Rows are loaded through named stored procedures by LoadAll
' or LoadByPrimaryKey, and saved through insert, update and delete commands whose parameters take
' their values from the matching row columns. The Where and Aggregate clauses are created lazily
' per entity and append parameters to the entity's Query, so a caller sets them up before running
' a query and resets them before building a different one. The nested Parameters, ColumnNames and
' PropertyNames classes supply every parameter name, SQL type, column name and property name used
' elsewhere in the class.
#Region "Namespaces"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
Imports Microsoft.VisualBasic

#End Region

''' <summary>
''' MustInherit, so it is only ever used through a subclass. The subclass inherits the column
''' properties, the query clauses and the stored-procedure commands defined here, and can replace
''' LoadByPrimaryKey and the column properties because they are Overridable.
''' </summary>
Public MustInherit Class _nd_cxc1_2000
	Inherits SqlClientEntity

	''' <summary>
	''' Sets both the query source and the mapping name of the base entity to the nd_cxc1_2000
	''' table. The where and aggregate parameters built later name columns of this table through
	''' ColumnNames.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "nd_cxc1_2000"
		Me.MappingName = "nd_cxc1_2000"
	End Sub

#Region "Where Clause"
	''' <summary>
	''' Hands out one lazily created WhereParameter per column for a single entity. Each parameter
	''' is added to the entity's Query at the moment it is first created, so the filter is already
	''' in the query's list as soon as the property is first read.
	''' </summary>
	Public Class WhereClause

		''' <summary>
		''' Keeps the entity so that every parameter built by this clause or its TearOff is added to
		''' that entity's Query and to no other.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' The tear-off object is created once per clause and then reused. Unlike the cached column
		''' properties of this clause, every property on it builds and registers a new parameter on
		''' each read.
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
		''' Use this when one column needs more than one condition. Reading TearOff.Fecha twice adds
		''' two separate Fecha parameters to the query, while reading Where.Fecha twice adds only
		''' one, because the second read returns the cached parameter.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		

			''' <summary>
			''' Each property here builds an Equal parameter from the column name and a fresh
			''' SqlParameter, adds it to the query straight away, and returns the same object. Later
			''' changes the caller makes to the returned parameter therefore apply to the one
			''' already held in the query's list.
			''' </summary>
			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Cuentacontable() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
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
			''' Reaching the owning clause gives access to its private _entity, which VB lets a
			''' nested class read.
			''' </summary>
			Private _clause as WhereClause
		End Class

		''' <summary>
		''' The first read goes through TearOff, which adds the parameter to the query. Later reads
		''' return the cached parameter without adding it again, until WhereClauseReset clears the
		''' cache or FlushData drops the whole clause.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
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

		Public ReadOnly Property Cuentacontable() As WhereParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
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

		Public ReadOnly Property Valor() As WhereParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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
		''' Nothing in any of these fields means no parameter for that column has been added through
		''' the cached properties since the clause was created or last reset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing 
		Private _Anulado_W As WhereParameter = Nothing 
		Private _Espera_W As WhereParameter = Nothing 
		Private _Nit_W As WhereParameter = Nothing 
		Private _Fecha_W As WhereParameter = Nothing 
		Private _Cuentacontable_W As WhereParameter = Nothing 
		Private _Mes_W As WhereParameter = Nothing 
		Private _Valor_W As WhereParameter = Nothing 
		Private _FECHACREACION_W As WhereParameter = Nothing 
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing 
		Private _TRASLADO_PYG_W As WhereParameter = Nothing 
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
           Private _ZONA_W As WhereParameter = Nothing

		''' <summary>
		''' Clearing the caches and flushing the query's where parameters must happen together.
		''' Flushing alone would leave the properties returning parameters that the query no longer
		''' holds, and clearing alone would leave old filters in the query while new reads added
		''' duplicates.
		''' </summary>
		Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Nit_W = Nothing
		_Fecha_W = Nothing
		_Cuentacontable_W = Nothing
		_Mes_W = Nothing
		_Valor_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
           _ZONA_W = Nothing
			' The flush comes after the caches are cleared, so both halves of the reset are done
			' before control returns to the caller.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity passed to the constructor; every parameter this clause builds is registered
		''' with its Query.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
	End Class

	''' <summary>
	''' The clause is created on first access and kept until FlushData drops it. The cached column
	''' parameters therefore persist across repeated reads of Where on the same entity.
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
	''' Mirrors WhereClause for aggregate parameters. Each column property registers an
	''' AggregateParameter with the entity's Query on its first read and caches it, while TearOff
	''' adds a new parameter on every read.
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
		''' Use this to aggregate the same column more than once; each property read adds another
		''' AggregateParameter for that column to the query.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
	
			''' <summary>
			''' Unlike the where parameters, no operand is given here. The parameter is built only
			''' from the column name and a fresh SqlParameter, then added to the query and returned
			''' to the caller.
			''' </summary>
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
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

			Public ReadOnly Property Cuentacontable() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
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

			Public ReadOnly Property Valor() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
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
		''' The first read registers the parameter through TearOff, and later reads reuse it until
		''' AggregateClauseReset or FlushData.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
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

		Public ReadOnly Property Cuentacontable() As AggregateParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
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

		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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
		''' Nothing means that column has no cached aggregate parameter since the clause was created
		''' or last reset.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing 
		Private _Anulado_W As AggregateParameter = Nothing 
		Private _Espera_W As AggregateParameter = Nothing 
		Private _Nit_W As AggregateParameter = Nothing 
		Private _Fecha_W As AggregateParameter = Nothing 
		Private _Cuentacontable_W As AggregateParameter = Nothing 
		Private _Mes_W As AggregateParameter = Nothing 
		Private _Valor_W As AggregateParameter = Nothing 
		Private _FECHACREACION_W As AggregateParameter = Nothing 
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing 
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing 
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing 
		Private _ZONA_W As AggregateParameter = Nothing 

		''' <summary>
		''' Same pairing as WhereClauseReset, applied to the aggregate caches and the query's
		''' aggregate parameters, so cached properties and the query's aggregate list never
		''' disagree.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Nit_W = Nothing
		_Fecha_W = Nothing
		_Cuentacontable_W = Nothing
		_Mes_W = Nothing
		_Valor_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
	End Class

	''' <summary>
	''' Built on first access and kept until FlushData, like Where.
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

	Public Overrides Sub AddNew()
		MyBase.AddNew()
						
	End Sub
	
	''' <summary>
	''' Drops both clause objects before the base flush. The next read of Where or Aggregate then
	''' builds a new clause with empty caches instead of returning parameters cached against the
	''' flushed state.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End sub
	

	''' <summary>
	''' Runs the LoadAll stored procedure and returns the Boolean result of the base LoadFromSql.
	''' The schema prefix and the procedure name are joined inside one pair of square brackets, so
	''' the whole string is sent as a single quoted name.
	''' </summary>
	Public Function LoadAll() As Boolean

		' Nothing is passed instead of an empty ListDictionary, since this procedure takes no
		' parameters.
		Dim parameters As ListDictionary = Nothing
		

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nd_cxc1_2000LoadAll]", parameters, CommandType.StoredProcedure)

	End Function

	''' <summary>
	''' Overridable, so a subclass can change how a single row is looked up. The key is sent with
	''' the Char type and size 12 taken from Parameters.Numero, the same parameter definition used
	''' by the delete command.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The ListDictionary key is a new SqlParameter that carries the name, type and size, and
		' the entry's value is the key string to send.
		parameters.Add(_nd_cxc1_2000.Parameters.Numero, Numero)
		

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nd_cxc1_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter on every read, never a shared instance. An
	''' SqlParameter can belong to only one parameter collection, so the insert, update and delete
	''' commands and every query parameter each get their own object.
	''' </summary>
	Protected class Parameters 
	
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Char and VarChar parameters carry an explicit size, here 12 for Numero. Int,
				' DateTime and Decimal parameters use size 0, leaving the length to the type.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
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
	
		Public Shared ReadOnly Property Cuentacontable As SqlParameter
			Get
				Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
			End Get
		End Property
	
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property
	
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Only the Decimal type is given for Valor; this definition sets no precision or
				' scale.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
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
	''' Database column names as the row data uses them. The first eight are lowercase while their
	''' property names are capitalised, so column "numero" maps to property "Numero"; the last five
	''' are spelled the same in both classes.
	''' </summary>
	Public class ColumnNames
	
		Public Const Numero As String = "numero"
		Public Const Anulado As String = "anulado"
		Public Const Espera As String = "espera"
		Public Const Nit As String = "nit"
		Public Const Fecha As String = "fecha"
		Public Const Cuentacontable As String = "cuentacontable"
		Public Const Mes As String = "mes"
		Public Const Valor As String = "valor"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

		''' <summary>
		''' Builds the lookup table on the first call and then shares it with all later callers
		''' through the Shared field. Hashtable keys here compare case-sensitively: "numero" gives
		''' "Numero", but "Numero" finds no key. For an unknown name the indexer returns Nothing,
		''' which CType passes back as a Nothing string.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
	
				ht = new Hashtable
				
				ht(Numero) = _nd_cxc1_2000.PropertyNames.Numero
				ht(Anulado) = _nd_cxc1_2000.PropertyNames.Anulado
				ht(Espera) = _nd_cxc1_2000.PropertyNames.Espera
				ht(Nit) = _nd_cxc1_2000.PropertyNames.Nit
				ht(Fecha) = _nd_cxc1_2000.PropertyNames.Fecha
				ht(Cuentacontable) = _nd_cxc1_2000.PropertyNames.Cuentacontable
				ht(Mes) = _nd_cxc1_2000.PropertyNames.Mes
				ht(Valor) = _nd_cxc1_2000.PropertyNames.Valor
				ht(FECHACREACION) = _nd_cxc1_2000.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _nd_cxc1_2000.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _nd_cxc1_2000.PropertyNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _nd_cxc1_2000.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _nd_cxc1_2000.PropertyNames.ZONA

			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared across all instances and filled once, on the first call to ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing			
	End Class
	#End Region	

	#Region "PropertyNames"
	''' <summary>
	''' Property names of the typed accessors, used as keys by ToColumnName.
	''' </summary>
	Public class PropertyNames
	
		Public Const Numero As String = "Numero"
		Public Const Anulado As String = "Anulado"
		Public Const Espera As String = "Espera"
		Public Const Nit As String = "Nit"
		Public Const Fecha As String = "Fecha"
		Public Const Cuentacontable As String = "Cuentacontable"
		Public Const Mes As String = "Mes"
		Public Const Valor As String = "Valor"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName, built lazily the same way. "Valor" gives "valor",
		''' "FECHACREACION" gives itself, and a name that is not a key, such as "valor", returns
		''' Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
	
				ht = new Hashtable
				
				ht(Numero) = _nd_cxc1_2000.ColumnNames.Numero
				ht(Anulado) = _nd_cxc1_2000.ColumnNames.Anulado
				ht(Espera) = _nd_cxc1_2000.ColumnNames.Espera
				ht(Nit) = _nd_cxc1_2000.ColumnNames.Nit
				ht(Fecha) = _nd_cxc1_2000.ColumnNames.Fecha
				ht(Cuentacontable) = _nd_cxc1_2000.ColumnNames.Cuentacontable
				ht(Mes) = _nd_cxc1_2000.ColumnNames.Mes
				ht(Valor) = _nd_cxc1_2000.ColumnNames.Valor
				ht(FECHACREACION) = _nd_cxc1_2000.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _nd_cxc1_2000.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _nd_cxc1_2000.ColumnNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _nd_cxc1_2000.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _nd_cxc1_2000.ColumnNames.ZONA

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Separate from the ColumnNames table because the keys run in the opposite direction.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		

	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, each formed by putting s_ in front of the property name,
	''' so s_Valor is the string form of Valor.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const Numero As String = "s_Numero"
		Public Const Anulado As String = "s_Anulado"
		Public Const Espera As String = "s_Espera"
		Public Const Nit As String = "s_Nit"
		Public Const Fecha As String = "s_Fecha"
		Public Const Cuentacontable As String = "s_Cuentacontable"
		Public Const Mes As String = "s_Mes"
		Public Const Valor As String = "s_Valor"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"
	End Class
	#End Region		

	#Region "Properties" 
		''' <summary>
		''' Each typed property reads and writes its column through the base typed accessors, keyed
		''' by the ColumnNames constant. Code that may meet a null column uses the matching s_
		''' property, which checks IsColumnNull before reading.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		Public Overridable Property Espera As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Espera)
			End Get
			Set(Value As Integer)
				MyBase.SetInteger(ColumnNames.Espera, Value)
			End Set
		End Property

		Public Overridable Property Nit As String
			Get
				Return MyBase.GetString(ColumnNames.Nit)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Nit, Value)
			End Set
		End Property

		''' <summary>
		''' Fecha and FECHACREACION both go through the DateTime accessors, and both match the
		''' DateTime parameters in Parameters.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Cuentacontable As String
			Get
				Return MyBase.GetString(ColumnNames.Cuentacontable)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Cuentacontable, Value)
			End Set
		End Property

		Public Overridable Property Mes As String
			Get
				Return MyBase.GetString(ColumnNames.Mes)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Mes, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal accessors for Valor, matching its Decimal parameter.
		''' </summary>
		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property FECHACREACION As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set(Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property

		Public Overridable Property CLAVEUSUARIO As String
			Get
				Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
			End Set
		End Property

		Public Overridable Property TRASLADO_PYG As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
			End Get
			Set(Value As Integer)
				MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
			End Set
		End Property

		Public Overridable Property NUM_DOC_ESPERA As String
			Get
				Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
			End Set
		End Property

		Public Overridable Property ZONA As String
			Get
				Return MyBase.GetString(ColumnNames.ZONA)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.ZONA, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' A null column reads as String.Empty, so an empty string and a null cannot be told apart
		''' through this property or any other s_ property.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(Value As String)
				' VB's = on strings treats Nothing as equal to String.Empty, so assigning either
				' one sets the column to null instead of storing text. The same rule holds in
				' every s_ setter below.
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' The result of the base SetStringAsString is assigned through the typed
					' Numero property, so non-empty text is stored by the same path as a direct
					' typed assignment.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Anulado As String
			Get
				If Me.IsColumnNull(ColumnNames.Anulado) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.Anulado)
				Else
					' The text goes through the base SetIntegerAsString, and its result is stored
					' through the Integer property Anulado. What that helper accepts decides which
					' strings can be stored; only the empty string and Nothing are handled here,
					' by the null branch.
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, value)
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
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.Espera)
				Else
					' Same pattern as s_Anulado: non-empty text is stored through the Integer
					' property Espera.
					Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, value)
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
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.Nit)
				Else
					Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, value)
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
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					' Non-empty text goes through SetDateTimeAsString and is stored through the
					' DateTime property Fecha, so the text must be something that helper can turn
					' into a date.
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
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
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.Cuentacontable)
				Else
					Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, value)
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
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, value)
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
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					' Non-empty text goes through SetDecimalAsString and is stored through the
					' Decimal property Valor.
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, value)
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
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.FECHACREACION)
				Else
					' Same date handling as s_Fecha, applied to the FECHACREACION column.
					Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, value)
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
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
				Else
					Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, value)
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
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
				Else
					' Same Integer path as s_Anulado, applied to TRASLADO_PYG.
					Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, value)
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
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
				Else
					Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, value)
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
			Set(Value As String)
				If String.Empty = value
					Me.SetColumnNull(ColumnNames.ZONA)
				Else
					' ZONA is a Char(3) column per Parameters.ZONA; the text is stored through the
					' String property with no length check in this setter.
					Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, value)
				End If
			End Set
		End Property


	#End Region  	

	''' <summary>
	''' Builds a stored-procedure command for the Insert procedure and fills it with all thirteen
	''' column parameters from CreateParameters. No connection or transaction is attached in this
	''' method.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nd_cxc1_2000Insert]" 
	  
		Me.CreateParameters(cmd)
	    
		Return cmd   
	
	End Function

	''' <summary>
	''' Uses the same thirteen parameters as the insert command, so insert and update send
	''' identically named values, with Numero among them taken from the row's current value.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nd_cxc1_2000Update]" 

		Me.CreateParameters(cmd) 
	    
		Return cmd
	
	End Function	

	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nd_cxc1_2000Delete]" 

		Dim p As SqlParameter
		' Parameters.Add returns the parameter it added, so setting SourceColumn and SourceVersion
		' on p changes the object held by the command.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	

	''' <summary>
	''' Adds one parameter per column in a fixed order, each tied by SourceColumn to the column of
	''' the same name and by SourceVersion to that row's current value. This lets the command's
	''' values be filled from a DataRow when it is run against changed rows, instead of being set by
	''' hand. Because every Parameters property returns a new object, both the insert and update
	''' commands can call this without sharing parameters.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cuentacontable)
		p.SourceColumn = ColumnNames.Cuentacontable
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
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

		' ZONA is added last; a new column would need its own Parameters entry, ColumnNames
		' constant and an Add here to reach the insert and update procedures.
		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current


	End Sub
   
End Class
