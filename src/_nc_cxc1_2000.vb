' Maps the SQL Server table nc_cxc1_2000 onto an abstract dOOdads SqlClientEntity whose thirteen
' columns are reached through typed properties and parallel string properties, both keyed by the
' ColumnNames constants. Loading runs fixed stored procedures whose names are built from
' SchemaStoredProcedure. Saving uses insert, update and delete commands whose parameters are bound
' to the row's current column values. The Where and Aggregate clauses build parameters lazily, and
' each new parameter is registered with the entity's Query as soon as its property is first read.
' FlushData discards both clause objects, and the two Reset methods clear their caches together
' with the matching Query parameter lists, so queries built afterwards start from nothing.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so only a concrete subclass can be created; loading, saving and per-column
''' storage all come from the SqlClientEntity base class.
''' </summary>
Public MustInherit Class _nc_cxc1_2000
    Inherits SqlClientEntity

	Public Sub New()
		' QuerySource and MappingName both name the same table, and the stored procedure names
		' further down repeat that name, so renaming the table means changing every one of these
		' strings together.
		Me.QuerySource = "nc_cxc1_2000"
		Me.MappingName = "nc_cxc1_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Gives one cached where parameter per column. Reading a column property the first time
    ''' creates the parameter through TearOff and registers it with the entity's Query; later reads
    ''' return that same object without registering it again.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
        ''' <summary>
        ''' Created on first use and then kept; the tear-off holds nothing but a reference back to
        ''' this clause, so one instance serves every later call.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        #Region "TearOff's"
        ''' <summary>
        ''' Unlike the cached properties of the outer clause, every property read here builds a new
        ''' WhereParameter and appends it to the Query. Reading the same property twice therefore
        ''' adds two separate conditions on that column, for example two conditions on Fecha.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Parameters.Numero returns a new SqlParameter on each call, so every
					' WhereParameter gets its own SqlParameter object instead of sharing one.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
					' Registration happens inside the getter, so simply reading the property adds
					' a condition to the query; anything that evaluates the getter, such as a
					' debugger watch, has the same effect.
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

			Public ReadOnly Property Espera() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera)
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
			''' Back-reference to the owning clause; the properties reach the Query through
			''' _clause._entity, which a nested class may do even though _entity is private.
			''' </summary>
			Private _clause as WhereClause
        End Class
		#End Region	

		''' <summary>
		''' The first read goes through TearOff.Numero and so adds exactly one parameter to the
		''' Query; every later read returns the cached object, so a value set on it is not
		''' duplicated. The cache holds until WhereClauseReset.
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

		Public ReadOnly Property Espera() As WhereParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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
		''' Nothing here means the column's condition has not been requested since construction or
		''' the last WhereClauseReset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing

			''' <summary>
			''' Both halves are needed. Clearing only the caches would leave the old conditions in
			''' the Query. Flushing only the Query would make the cached properties return
			''' parameters that are no longer registered, so values set on them would no longer
			''' reach the query.
			''' </summary>
			Public Sub WhereClauseReset()

			_Numero_W = Nothing
			_Mes_W = Nothing
			_Espera_W = Nothing
			_Anulado_W = Nothing
			_Fecha_W = Nothing
			_Nit_W = Nothing
			_Cuentacontable_W = Nothing
			_Valor_W = Nothing
			_FECHACREACION_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_TRASLADO_PYG_W = Nothing
			_NUM_DOC_ESPERA_W = Nothing
			_ZONA_W = Nothing
				' _tearOff is left alone because it keeps no per-query state, only the clause
				' reference.
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
		''' <summary>
		''' Entity whose Query receives every parameter this clause creates; it is set once in the
		''' constructor and never replaced.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class

    ''' <summary>
    ''' One WhereClause is created per entity on first access and reused until FlushData sets the
    ''' field back to Nothing.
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
    ''' Shared by Where and FlushData; Nothing forces a fresh clause with empty caches on the next
    ''' access.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate parameters. Each column's AggregateParameter is cached
    ''' after first access and registered through AddAggregateParameter rather than the
    ''' where-parameter list.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
		''' <summary>
		''' Created lazily once per clause, as in WhereClause; the tear-off carries only the
		''' back-reference.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				if _tearOff Is Nothing then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

			#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read creates and registers a new AggregateParameter, so reading a property twice
		''' adds two aggregates over that column, whereas the cached properties of the outer clause
		''' add at most one.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
				Public ReadOnly Property Numero() As AggregateParameter
					Get
						' The local is named where but holds an aggregate parameter, and the next
						' line adds it to the aggregate list, not to the where list.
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

				Public ReadOnly Property Espera() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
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
			''' Used to reach _clause._entity.Query, the same way the where tear-off does.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' The first read adds one aggregate for Numero through the tear-off; later reads return
		''' the cached parameter until AggregateClauseReset clears it.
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

		Public ReadOnly Property Espera() As AggregateParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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
		''' Nothing means no aggregate has been requested for the column since construction or the
		''' last reset.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Cuentacontable_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the caches and the Query's aggregate list together, for the same reason as
		''' WhereClauseReset: either step alone leaves stale aggregates or detached parameters.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Espera_W = Nothing
		_Anulado_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Cuentacontable_W = Nothing
		_Valor_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Set once in the constructor; it is the owner of the Query that receives the aggregates.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class

    ''' <summary>
    ''' Lazily creates one AggregateClause per entity, reused until FlushData drops it.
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
	''' Only forwards to the base class; because it is an Overrides member, a subclass can override
	''' it again, for instance to give a new row default values.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
			
	End Sub
	
	''' <summary>
	''' Both clause objects are dropped before the base flush, so parameters cached before the flush
	''' are never handed out afterwards; the next Where or Aggregate access builds a new clause with
	''' empty caches.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	''' <summary>
	''' Loads through a stored procedure that takes no arguments, which is why the parameter map
	''' stays Nothing. The result is whatever LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean
		
		Dim parameters As ListDictionary = Nothing
		
    
		' The command text is the schema prefix followed by the fixed procedure name, all inside
		' one pair of square brackets.
		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_nc_cxc1_2000LoadAll]", parameters, CommandType.StoredProcedure)

	End Function

	''' <summary>
	''' Numero is the only argument, matching the single parameter bound by GetDeleteCommand.
	''' Parameters.Numero declares it as Char with size 12.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()		
		' The ListDictionary key is a new SqlParameter object and its value is the key text;
		' LoadFromSql receives the pair through this map.
		parameters.Add(_nc_cxc1_2000.Parameters.Numero, Numero)

		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_nc_cxc1_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property returns a new SqlParameter on each call. In ADO.NET a SqlParameter can belong
	''' to only one parameter collection at a time, so fresh objects let the same column be added to
	''' several commands and clauses. The names are the column names with an @ prefix.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
    
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property
		
    
		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				' Size 0 is passed for the fixed-width types Int, DateTime and Decimal; only the
				' Char and VarChar parameters carry a length.
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
			End Get
		End Property
		
    
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
    
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
    
		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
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
	''' Actual column names in the table, used as keys for every Get and Set call and as
	''' SourceColumn bindings. The first eight are lower case while their property names are
	''' capitalised, and the last five are identical in both.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Mes As String = "mes"
		Public Const Espera As String = "espera"
		Public Const Anulado As String = "anulado"
		Public Const Fecha As String = "fecha"
		Public Const Nit As String = "nit"
		Public Const Cuentacontable As String = "cuentacontable"
		Public Const Valor As String = "valor"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

        ''' <summary>
        ''' Builds the lookup table on the first call and reuses it afterwards. Hashtable keys are
        ''' case-sensitive, so ToPropertyName("numero") returns "Numero" but
        ''' ToPropertyName("Numero") finds no key; a missing key yields Nothing, which CType passes
        ''' through as a Nothing string.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable

				ht(Numero) = _nc_cxc1_2000.PropertyNames.Numero
				ht(Mes) = _nc_cxc1_2000.PropertyNames.Mes
				ht(Espera) = _nc_cxc1_2000.PropertyNames.Espera
				ht(Anulado) = _nc_cxc1_2000.PropertyNames.Anulado
				ht(Fecha) = _nc_cxc1_2000.PropertyNames.Fecha
				ht(Nit) = _nc_cxc1_2000.PropertyNames.Nit
				ht(Cuentacontable) = _nc_cxc1_2000.PropertyNames.Cuentacontable
				ht(Valor) = _nc_cxc1_2000.PropertyNames.Valor
				ht(FECHACREACION) = _nc_cxc1_2000.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _nc_cxc1_2000.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _nc_cxc1_2000.PropertyNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _nc_cxc1_2000.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _nc_cxc1_2000.PropertyNames.ZONA

			End If

			Return CType(ht(columnName), String)

		End Function

		''' <summary>
		''' Shared across all instances and filled by the first ToPropertyName call; it is separate
		''' from the table with the same name in PropertyNames.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Mes As String = "Mes"
		Public Const Espera As String = "Espera"
		Public Const Anulado As String = "Anulado"
		Public Const Fecha As String = "Fecha"
		Public Const Nit As String = "Nit"
		Public Const Cuentacontable As String = "Cuentacontable"
		Public Const Valor As String = "Valor"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

        ''' <summary>
        ''' Reverse of ColumnNames.ToPropertyName, built the same lazy way. For example,
        ''' ToColumnName("Cuentacontable") returns "cuentacontable", and
        ''' ToColumnName("cuentacontable") returns Nothing because lookups are case-sensitive.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then
                ht = new Hashtable

				ht(Numero) = _nc_cxc1_2000.ColumnNames.Numero
				ht(Mes) = _nc_cxc1_2000.ColumnNames.Mes
				ht(Espera) = _nc_cxc1_2000.ColumnNames.Espera
				ht(Anulado) = _nc_cxc1_2000.ColumnNames.Anulado
				ht(Fecha) = _nc_cxc1_2000.ColumnNames.Fecha
				ht(Nit) = _nc_cxc1_2000.ColumnNames.Nit
				ht(Cuentacontable) = _nc_cxc1_2000.ColumnNames.Cuentacontable
				ht(Valor) = _nc_cxc1_2000.ColumnNames.Valor
				ht(FECHACREACION) = _nc_cxc1_2000.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _nc_cxc1_2000.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _nc_cxc1_2000.ColumnNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _nc_cxc1_2000.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _nc_cxc1_2000.ColumnNames.ZONA

			End If

			Return CType(ht(propertyName), String)

		End Function

		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string-typed properties below, each formed by prefixing the typed property
	''' name with s_.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Mes As String = "s_Mes"
		Public Const Espera As String = "s_Espera"
		Public Const Anulado As String = "s_Anulado"
		Public Const Fecha As String = "s_Fecha"
		Public Const Nit As String = "s_Nit"
		Public Const Cuentacontable As String = "s_Cuentacontable"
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
		''' Typed properties read and write the current row through the base accessors, keyed by the
		''' database column name rather than the property name. They are Overridable, and the string
		''' properties assign through them.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable Property Mes As String
			Get
				Return MyBase.GetString(ColumnNames.Mes)
			End Get
			Set
				MyBase.SetString(ColumnNames.Mes, Value)
			End Set
		End Property

		''' <summary>
		''' Integer column; the text form goes through s_Espera with GetIntegerAsString and
		''' SetIntegerAsString.
		''' </summary>
		Public Overridable Property Espera As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Espera)
			End Get
			Set
				MyBase.SetInteger(ColumnNames.Espera, Value)
			End Set
		End Property

		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime column whose text form goes through s_Fecha.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Nit As String
			Get
				Return MyBase.GetString(ColumnNames.Nit)
			End Get
			Set
				MyBase.SetString(ColumnNames.Nit, Value)
			End Set
		End Property

		Public Overridable Property Cuentacontable As String
			Get
				Return MyBase.GetString(ColumnNames.Cuentacontable)
			End Get
			Set
				MyBase.SetString(ColumnNames.Cuentacontable, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal column; Parameters.Valor gives no precision or scale, only SqlDbType.Decimal.
		''' </summary>
		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property FECHACREACION As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property

		Public Overridable Property CLAVEUSUARIO As String
			Get
				Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
			End Get
			Set
				MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
			End Set
		End Property

		Public Overridable Property TRASLADO_PYG As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
			End Get
			Set
				MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
			End Set
		End Property

		Public Overridable Property NUM_DOC_ESPERA As String
			Get
				Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
			End Get
			Set
				MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
			End Set
		End Property

		Public Overridable Property ZONA As String
			Get
				Return MyBase.GetString(ColumnNames.ZONA)
			End Get
			Set
				MyBase.SetString(ColumnNames.ZONA, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 
	
		''' <summary>
		''' A null column reads as an empty string, and setting an empty string makes the column
		''' null, so the empty string stands for null in both directions. Any other text is
		''' converted by the base class and then assigned through the typed property, so an override
		''' of Numero also sees values set through s_Numero.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set
				' In Visual Basic, = on strings treats Nothing like an empty string, so assigning
				' Nothing here also sets the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, value)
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
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Text such as "42" is converted by SetIntegerAsString and the result is stored through
		''' Espera; only an exact empty string takes the null branch.
		''' </summary>
		Public Overridable Property s_Espera As String
			Get
				If Me.IsColumnNull(ColumnNames.Espera) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Espera)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Espera)
				Else
					Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same pattern as s_Espera, for the integer column Anulado.
		''' </summary>
		Public Overridable Property s_Anulado As String
			Get
				If Me.IsColumnNull(ColumnNames.Anulado) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Anulado)
				Else
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Date text is converted by the base class both ways; a null date column reads back as an
		''' empty string, not a formatted default date.
		''' </summary>
		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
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
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Nit)
				Else
					Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, value)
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
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cuentacontable)
				Else
					Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text is converted by SetDecimalAsString and stored through Valor; an empty
		''' string clears the column to null.
		''' </summary>
		Public Overridable Property s_Valor As String
			Get
				If Me.IsColumnNull(ColumnNames.Valor) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Valor)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same conversion path as s_Fecha, for the FECHACREACION column.
		''' </summary>
		Public Overridable Property s_FECHACREACION As String
			Get
				If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FECHACREACION)
				Else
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
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
				Else
					Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer text path like s_Espera, for TRASLADO_PYG.
		''' </summary>
		Public Overridable Property s_TRASLADO_PYG As String
			Get
				If Me.IsColumnNull(ColumnNames.TRASLADO_PYG) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_PYG)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
				Else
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
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
				Else
					Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, value)
				End If
			End Set
		End Property

		''' <summary>
		''' ZONA is declared as Char of length 3 in Parameters; the text is stored through the ZONA
		''' property.
		''' </summary>
		Public Overridable Property s_ZONA As String
			Get
				If Me.IsColumnNull(ColumnNames.ZONA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.ZONA)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ZONA)
				Else
					Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Insert command. All thirteen column parameters are attached through CreateParameters, so the
    ''' insert procedure receives every column of the row.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
    	
		Dim cmd As SqlCommand = new SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_nc_cxc1_2000Insert]"
        
		CreateParameters(cmd)
        
		Return cmd
    	
    End Function
	
	''' <summary>
	''' Update uses the same full parameter set as insert, so Numero is passed like any other
	''' column; because only the Current version is bound, a changed Numero is sent as its new
	''' value.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_nc_cxc1_2000Update]"
        
		CreateParameters(cmd) 
        
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Delete binds only Numero, the same single key that LoadByPrimaryKey uses.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_nc_cxc1_2000Delete]"
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' Current version of the row is read, as in CreateParameters; no Original-version
		' parameter is bound.
		p.SourceVersion = DataRowVersion.Current


		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column with SourceColumn set, so when a data adapter runs the command
	''' each value is taken from the row column of that name. SqlClient passes stored procedure
	''' parameters by name, so the @ names must match the procedure's, while the order here does not
	''' matter.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' The same p variable is reused for each column; Add returns the parameter it was given,
		' so the SourceColumn and SourceVersion lines that follow apply to that column.
		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.Cuentacontable)
		p.SourceColumn = ColumnNames.Cuentacontable
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.TRASLADO_PYG)
		p.SourceColumn = ColumnNames.TRASLADO_PYG
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_nc_cxc1_2000.Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		' Every parameter uses DataRowVersion.Current, so insert and update both send the row's
		' latest values.
		p.SourceVersion = DataRowVersion.Current


	End Sub	

	#End Region	
	
End Class
