' Maps rows of the "INI" source, with a string key Nit and an integer Valor, onto a dOOdads
' SqlClientEntity. Loading runs the proc_INILoadAll and proc_INILoadByPrimaryKey stored
' procedures, named with the SchemaStoredProcedure prefix. Insert, update and delete use
' stored-procedure commands whose parameters are bound to row columns. Where and Aggregate clause
' objects are created lazily, once per entity, and each one registers parameters on the entity's
' Query. FlushData drops both cached clauses, so the next query starts from new clause objects.
#Region "Using directives"
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

Public MustInherit Class _INI
	Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName are both set to "INI" before any load or save can use them.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "INI"
		Me.MappingName = "INI"
	End Sub

	#Region "Stored Procedure Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every read, so no two commands or where
	''' parameters share one instance. Nit is VarChar of size 20; Valor is Int, a fixed-length type,
	''' so its size of 0 is ignored.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				Return New SqlParameter("@Nit", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Int, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	Public class ColumnNames
		
		Public Const Nit As String = "Nit"
		Public Const Valor As String = "Valor"

		''' <summary>
		''' The table is built on the first call and reused after that. A name that is not a key
		''' gives Nothing, because a Hashtable returns Nothing for a missing key. For example,
		''' ToPropertyName("Valor") returns "Valor".
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
				
				ht = new Hashtable
				
				ht(Nit) = _INI.PropertyNames.Nit
				ht(Valor) = _INI.PropertyNames.Valor

			End If
			
			Return CType(ht(columnName), String)
			
		End Function

		''' <summary>
		''' This field is shared by all instances and stays Nothing until the first lookup fills it.
		''' </summary>
		Shared Private ht As Hashtable = Nothing				
	End Class
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Nit As String = "Nit"
		Public Const Valor As String = "Valor"

		''' <summary>
		''' This mirrors ToPropertyName in the other direction and has the same lazy build and the
		''' same Nothing result for unknown names.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
				
				ht = new Hashtable
				
				ht(Nit) = _INI.ColumnNames.Nit
				ht(Valor) = _INI.ColumnNames.Valor

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function

		Shared Private ht As Hashtable = Nothing				
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' These are the names of the string-typed wrapper properties s_Nit and s_Valor.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Nit As String = "s_Nit"
		Public Const Valor As String = "s_Valor"

	End Class
	#End Region		
	
	#Region "Where Clause"
    Public class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' The first parameter taken from TearOff is cached, so every read of Where.Nit returns and
		''' registers that same parameter only once. Reading TearOff.Nit directly adds a new one
		''' each time, which lets two conditions be placed on one column.
		''' </summary>
		Public ReadOnly Property Nit() As WhereParameter
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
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

		Private _Nit_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing

		''' <summary>
		''' The cached parameters are cleared together with the query's where list, so the next
		''' access creates and registers a fresh parameter instead of returning one the query no
		''' longer holds.
		''' </summary>
		Public Sub WhereClauseReset()

			_Nit_W = Nothing
			_Valor_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter

        Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Nit() As WhereParameter
				Get
					' Each read pairs the column name with a new @Nit parameter and adds it to the
					' entity's query before returning it.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit)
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


			Private _clause as WhereClause
		End Class
	End Class
	#End Region	

	#Region "Aggregate Clause"
    ''' <summary>
    ''' This follows the same caching and tear-off pattern as WhereClause, but for aggregate
    ''' parameters.
    ''' </summary>
    Public class AggregateClause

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

		Public ReadOnly Property Nit() As AggregateParameter
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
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

		Private _Nit_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing

		''' <summary>
		''' The cached aggregates are cleared alongside FlushAggregateParameters, for the same
		''' reason as WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Nit_W = Nothing
		_Valor_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter

        Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		''' <summary>
		''' Each read registers another aggregate parameter on the entity's query.
		''' </summary>
		Public ReadOnly Property Nit() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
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


			Private _clause as AggregateClause
		End Class
	End Class
	#End Region	

	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' The clause caches are cleared before the base flush, so the next Where or Aggregate read
	''' builds new clause objects.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
			
	''' <summary>
	''' Nothing is passed because the load-all procedure takes no parameters. The schema prefix sits
	''' inside the brackets with the procedure name.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parameters As ListDictionary = Nothing
		
    
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_INILoadAll]", parameters)

	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Nit As String) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_INI.Parameters.Nit, Nit)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_INILoadByPrimaryKey]", parameters)

	End Function

	#Region "Where Clause"
	''' <summary>
	''' The clause is created once per entity and kept until FlushData clears it.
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

	#Region "Aggregate Clause"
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


	Public Overridable Property Nit As String
		Get
			Return Me.GetString(ColumnNames.Nit)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.Nit, Value)
		End Set
	End Property
	
	Public Overridable Property Valor As Int32
		Get
			Return Me.GetInteger(ColumnNames.Valor)
		End Get
		Set(ByVal Value As Int32)
			Me.SetInteger(ColumnNames.Valor, Value)
		End Set
	End Property
	
	
	''' <summary>
	''' Null maps to an empty string in both directions. Reading a null Nit gives "", and assigning
	''' "" stores a null, so an empty-string Nit cannot be written through this property.
	''' </summary>
	Public Overridable Property s_Nit As String
		Get
			If Me.IsColumnNull(ColumnNames.Nit) Then
				Return String.Empty
			Else
				Return Me.GetStringAsString(ColumnNames.Nit)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Nit)
			Else
				Me.Nit = Me.SetStringAsString(ColumnNames.Nit, Value)
			End If		
		End Set
	End Property
	
	''' <summary>
	''' Assigning "" sets Valor to null. Any other text goes through SetIntegerAsString, and its
	''' result is assigned through the typed Valor property.
	''' </summary>
	Public Overridable Property s_Valor As String
		Get
			If Me.IsColumnNull(ColumnNames.Valor) Then
				Return String.Empty
			Else
				Return Me.GetIntegerAsString(ColumnNames.Valor)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Valor)
			Else
				Me.Valor = Me.SetIntegerAsString(ColumnNames.Valor, Value)
			End If		
		End Set
	End Property
	

	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd as SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_INIInsert]"			
	
		Me.CreateParameters(cmd)        

		Return cmd
		
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd as SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_INIUpdate]"	
	
		Me.CreateParameters(cmd)
	
		Return cmd	
		
	End Function	
	
	''' <summary>
	''' Delete sends only the key. It is bound to the Nit column using the row's Current version.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd as SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_INIDelete]"

		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current


		Return cmd
		
	End Function	
	
	''' <summary>
	''' SourceColumn ties each parameter to a row column, and DataRowVersion.Current sends the
	''' edited values. The parameters are added in the order Nit, then Valor.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
End Class
