' Maps the CodigosOperaciones table onto a dOOdads SqlClientEntity, with Codigo as the key and
' Nombre as a second text column. Loads and saves run through stored procedures whose names carry
' the SchemaStoredProcedure prefix. The insert and update commands share CreateParameters, which
' binds each parameter to its column in the row being saved. Where and Aggregate are built lazily,
' and their properties add a parameter to the entity's Query on first read and then reuse it.
' FlushData and the reset methods drop that cached state, while ColumnNames and PropertyNames
' translate names through shared tables filled on first use.
#Region "Namespaces"

Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

Public MustInherit Class _CodigosOperaciones
	Inherits SqlClientEntity

	''' <summary>
	''' The query source and the mapping name are both set to the same table name.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "CodigosOperaciones"
		Me.MappingName = "CodigosOperaciones"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds at most one cached where parameter per column, all added to the owning entity's Query.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Each property read here builds a new WhereParameter and adds it to the query, so reading
		''' Codigo twice adds two conditions on that column; use this path when one column needs
		''' several conditions.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Codigo, Parameters.Codigo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nombre() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nombre, Parameters.Nombre)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' The first read goes through TearOff.Codigo and stores the result; later reads return
		''' that same parameter without adding another to the query.
		''' </summary>
		Public ReadOnly Property Codigo() As WhereParameter 
			Get
				If _Codigo_W Is Nothing Then
					_Codigo_W = TearOff.Codigo
				End If
				Return _Codigo_W
			End Get
		End Property

		Public ReadOnly Property Nombre() As WhereParameter 
			Get
				If _Nombre_W Is Nothing Then
					_Nombre_W = TearOff.Nombre
				End If
				Return _Nombre_W
			End Get
		End Property

		Private _Codigo_W As WhereParameter = Nothing
		Private _Nombre_W As WhereParameter = Nothing

		''' <summary>
		''' Clears both cached parameters and the query's where list together, so the next read of
		''' Codigo or Nombre adds a fresh parameter instead of returning one the query no longer
		''' holds.
		''' </summary>
		Public Sub WhereClauseReset()

			_Codigo_W = Nothing
			_Nombre_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created once per clause and then reused, so every tear-off shares this clause's entity.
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
    End Class

    ''' <summary>
    ''' Mirrors WhereClause, but registers AggregateParameter objects through AddAggregateParameter.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' As with the where tear-off, every property read adds another aggregate parameter to the
        ''' query.
        ''' </summary>
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
		
	
		Public ReadOnly Property Codigo() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Codigo, Parameters.Codigo)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Nombre() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nombre, Parameters.Nombre)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			Private _clause as AggregateClause
        End Class
#End Region

        ''' <summary>
        ''' Cached after the first read, so repeated reads refer to one aggregate entry.
        ''' </summary>
        Public ReadOnly Property Codigo() As AggregateParameter
            Get
                If _Codigo_W Is Nothing Then
                    _Codigo_W = TearOff.Codigo
                End If
                Return _Codigo_W
            End Get
        End Property

        Public ReadOnly Property Nombre() As AggregateParameter
            Get
                If _Nombre_W Is Nothing Then
                    _Nombre_W = TearOff.Nombre
                End If
                Return _Nombre_W
            End Get
        End Property

        Private _Codigo_W As AggregateParameter = Nothing
        Private _Nombre_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached parameters and flushes the query's aggregate list, keeping the two in
		''' step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Codigo_W = Nothing
		_Nombre_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub

		Private _entity as BusinessEntity
		
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffAggregateParameter
    End Class
#End Region	

#Region "Where Clause Property"
	
	''' <summary>
	''' Built on first access and bound to this entity; it persists across reads until FlushData
	''' discards it.
	''' </summary>
	Public ReadOnly Property Where As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If
	
			Return _whereClause
		End Get
	End Property
	
	Private _whereClause As WhereClause = Nothing	
#End Region	

#Region "Aggregate Clause Property"		
	''' <summary>
	''' Lazily built like Where, and discarded by FlushData as well.
	''' </summary>
	Public ReadOnly Property Aggregate As AggregateClause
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
	''' Dropping both clause objects makes the next Where or Aggregate access build a new one before
	''' the base flush runs.
	''' </summary>
	Public Overrides Sub FlushData()
	_whereClause = Nothing
	_aggregateClause = Nothing
		MyBase.FlushData()
	End Sub
		
	
	''' <summary>
	''' Passes Nothing as the parameter list, so the load-all procedure is called with no arguments;
	''' the Boolean comes straight from LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim params As ListDictionary = Nothing
	
	
		' The schema prefix goes inside the square brackets, in front of the procedure name.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_CodigosOperacionesLoadAll]", params, CommandType.StoredProcedure)

	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Codigo As String) As Boolean

		Dim params As ListDictionary = New ListDictionary()
		params.Add(_CodigosOperaciones.Parameters.Codigo, Codigo)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_CodigosOperacionesLoadByPrimaryKey]", params, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter on every call, so no two commands share one
	''' instance; an SqlParameter can belong to only one parameter collection.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Codigo As SqlParameter
			Get
				' Codigo values are limited to 3 characters, matching the key sent to the load and
				' delete procedures.
				Return New SqlParameter("@Codigo", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nombre As SqlParameter
			Get
				Return New SqlParameter("@Nombre", SqlDbType.VarChar, 5000)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	Public class ColumnNames
		
		Public Const Codigo As String = "Codigo"
		Public Const Nombre As String = "Nombre"

		''' <summary>
		''' The shared table is filled on the first call; an unknown column name finds no entry and
		''' returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
				
				ht = new Hashtable
				
				ht(Codigo) = _CodigosOperaciones.PropertyNames.Codigo
				ht(Nombre) = _CodigosOperaciones.PropertyNames.Nombre

			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		

	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' The reverse of ColumnNames.ToPropertyName; both maps are identity here because the names
	''' match.
	''' </summary>
	Public class PropertyNames
		
		Public Const Codigo As String = "Codigo"
		Public Const Nombre As String = "Nombre"

		''' <summary>
		''' The table is filled on first call, and a name with no entry returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String	

			If ht Is Nothing Then
				
				ht = new Hashtable
				
				ht(Codigo) = _CodigosOperaciones.ColumnNames.Codigo
				ht(Nombre) = _CodigosOperaciones.ColumnNames.Nombre

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing

	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' These names the s_ properties, which expose columns as strings with null mapped to empty.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Codigo As String = "s_Codigo"
		Public Const Nombre As String = "s_Nombre"

	End Class
	#End Region		
	
	#Region "Properties" 
		Public Overridable Property Codigo As String
			Get
				Return MyBase.GetString(ColumnNames.Codigo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Codigo, Value)
			End Set
		End Property

		Public Overridable Property Nombre As String
			Get
				Return MyBase.GetString(ColumnNames.Nombre)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Nombre, Value)
			End Set
		End Property


#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' Read: a null column comes back as String.Empty. Write: String.Empty stores null, so an
		''' empty string and null cannot be told apart through this property.
		''' </summary>
		Public Overridable Property s_Codigo As String
			Get
				If Me.IsColumnNull(ColumnNames.Codigo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Codigo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Codigo)	
				Else
					' The value returned by SetStringAsString is assigned through the typed Codigo
					' setter.
					Me.Codigo = MyBase.SetStringAsString(ColumnNames.Codigo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Nombre As String
			Get
				If Me.IsColumnNull(ColumnNames.Nombre) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Nombre)
				End If
			End Get
			Set(ByVal Value As String)
				' As with s_Codigo, assigning an empty string nulls the column rather than storing
				' an empty value.
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Nombre)	
				Else
					Me.Nombre = MyBase.SetStringAsString(ColumnNames.Nombre, Value)
				End If
			End Set
		End Property


#End Region  

	''' <summary>
	''' Insert and update differ only in the procedure name; both get the same parameters from
	''' CreateParameters.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CodigosOperacionesInsert]" 
	
		' Create the Parameters
			Me.CreateParameters(cmd)
		
		Return cmd
	
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CodigosOperacionesUpdate]" 
	
		' Create the Parameters
			Me.CreateParameters(cmd)
		
		Return cmd
	
	End Function
	
	''' <summary>
	''' Only Codigo is bound, so the delete procedure identifies the row by the key's current value.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CodigosOperacionesDelete]"
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Codigo)
		p.SourceColumn = ColumnNames.Codigo
		p.SourceVersion = DataRowVersion.Current


		Return cmd
	
	End Function	
	
	''' <summary>
	''' SourceColumn ties each parameter to a data column, so when the base class runs the command
	''' each row supplies its own values; Current picks the row's edited values rather than the
	''' originally loaded ones.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Codigo)
		p.SourceColumn = ColumnNames.Codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nombre)
		p.SourceColumn = ColumnNames.Nombre
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
End Class
