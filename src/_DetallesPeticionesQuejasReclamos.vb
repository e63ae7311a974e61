' Maps the DetallesPeticionesQuejasReclamos table onto a dOOdads SqlClientEntity, reading and
' writing rows through stored procedures named by the schema prefix plus a fixed procedure name.
' Typed properties read and write the current row by column name, and the s_ properties expose the
' same columns as strings, with String.Empty standing for database null. Filters and aggregates
' are built through Where and Aggregate, which create their clause objects on first use. Each
' column property on those clauses registers one parameter with the entity's Query. FlushData
' drops both clause objects. The insert, update and delete commands bind their parameters to row
' columns so that saving a row fills them in.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

''' <summary>
''' MustInherit, so callers work through a derived class; everything here is plumbing that keys on
''' the five column names Id, Consecutivo, FuentePQR, Cargo and Nombre.
''' </summary>
Public MustInherit Class _DetallesPeticionesQuejasReclamos
    Inherits SqlClientEntity

    Public Sub New() 
        ' QuerySource and MappingName both name the same table, so dynamic queries and row mapping
        ' target one object.
        Me.QuerySource = "DetallesPeticionesQuejasReclamos"
        Me.MappingName = "DetallesPeticionesQuejasReclamos"
    End Sub

	'=================================================================
	'  Public Overrides Sub AddNew()
	'=================================================================
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	

	Public Overrides Sub FlushData()
		' Dropping the cached clause objects makes the next read of Where or Aggregate build a
		' fresh clause instead of handing back parameter objects tied to the state being flushed.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		

	'=================================================================
	'  	Public Function LoadAll() As Boolean
	'=================================================================
	'  Loads all of the records in the database, and sets the currentRow to the first row
	'=================================================================
	Public Function LoadAll() As Boolean
	
    	' Nothing is passed on purpose: the LoadAll procedure takes no arguments.
    	Dim parameterList As ListDictionary = Nothing
    	
		' The command text is the bracket, then SchemaStoredProcedure, then the fixed procedure
		' name, then the closing bracket, all concatenated into one string. The Boolean result is
		' whatever LoadFromSql reports for the load.
		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_DetallesPeticionesQuejasReclamosLoadAll]", parameterList, CommandType.StoredProcedure)
		
	End Function

	'=================================================================
	'  Public Overridable Function LoadByPrimaryKey()  As Boolean
	'=================================================================
	'  Loads a single row of via the primary key
	'=================================================================
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		' A single entry keyed by the Id SqlParameter carries the key value to the procedure.
		Dim parameterList As ListDictionary = New ListDictionary()
		parameterList.Add(_DetallesPeticionesQuejasReclamos.Parameters.Id, Id)

		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_DetallesPeticionesQuejasReclamosLoadByPrimaryKey]", parameterList, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property returns a brand-new SqlParameter on each read. This matters because an
	''' ADO.NET SqlParameter can sit in only one parameter collection, so each command gets its own
	''' instances.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Size 0 on an Int parameter is ignored, since the type fixes the width.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FuentePQR As SqlParameter
			Get
				' For VarChar parameters, Size caps how many characters SqlClient sends: 400 here,
				' 4000 for Cargo and Nombre.
				Return New SqlParameter("@FuentePQR", SqlDbType.VarChar, 400)
			End Get
		End Property

		Public Shared ReadOnly Property Cargo As SqlParameter
			Get
				Return New SqlParameter("@Cargo", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property Nombre As SqlParameter
			Get
				Return New SqlParameter("@Nombre", SqlDbType.VarChar, 4000)
			End Get
		End Property

	End Class
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Holds the database column names. They match the property names one for one, so the two
	''' lookup tables below map each name to itself.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const FuentePQR As String = "FuentePQR"
		Public Const Cargo As String = "Cargo"
		Public Const Nombre As String = "Nombre"

		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The shared table is built lazily on the first call and reused afterwards. A name not
			' among the five returns Nothing, because a Hashtable lookup of a missing key yields
			' Nothing. Lookups are case-sensitive, so "id" also returns Nothing.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _DetallesPeticionesQuejasReclamos.PropertyNames.Id
				ht(Consecutivo) = _DetallesPeticionesQuejasReclamos.PropertyNames.Consecutivo
				ht(FuentePQR) = _DetallesPeticionesQuejasReclamos.PropertyNames.FuentePQR
				ht(Cargo) = _DetallesPeticionesQuejasReclamos.PropertyNames.Cargo
				ht(Nombre) = _DetallesPeticionesQuejasReclamos.PropertyNames.Nombre

			End If
			
			Return CType(ht(columnName), String)

		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const FuentePQR As String = "FuentePQR"
		Public Const Cargo As String = "Cargo"
		Public Const Nombre As String = "Nombre"

		''' <summary>
		''' Mirror of ToPropertyName with its own lazily built shared table. An unknown or
		''' differently cased property name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _DetallesPeticionesQuejasReclamos.ColumnNames.Id
				ht(Consecutivo) = _DetallesPeticionesQuejasReclamos.ColumnNames.Consecutivo
				ht(FuentePQR) = _DetallesPeticionesQuejasReclamos.ColumnNames.FuentePQR
				ht(Cargo) = _DetallesPeticionesQuejasReclamos.ColumnNames.Cargo
				ht(Nombre) = _DetallesPeticionesQuejasReclamos.ColumnNames.Nombre

			End If
			
			Return CType(ht(propertyName), String)

		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, each being the column name with an s_ prefix.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const FuentePQR As String = "s_FuentePQR"
		Public Const Cargo As String = "s_Cargo"
		Public Const Nombre As String = "s_Nombre"

	End Class
	#End Region		
	
	#Region "Properties" 
		Public Overridable Property Id As Integer
			Get
				' Reads the current row's value by column name through the base entity. What a
				' null column yields here depends on GetInteger; use s_Id to tell null apart.
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Consecutivo As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Consecutivo, Value)
			End Set
		End Property

		Public Overridable Property FuentePQR As String
			Get
				Return MyBase.GetString(ColumnNames.FuentePQR)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.FuentePQR, Value)
			End Set
		End Property

		Public Overridable Property Cargo As String
			Get
				Return MyBase.GetString(ColumnNames.Cargo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Cargo, Value)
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

		Public Overridable Property s_Id As String
			Get
				' A null column reads as String.Empty, so string consumers such as text boxes
				' never see a null.
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' VB string equality treats Nothing as equal to String.Empty, so assigning either
				' "" or Nothing stores a database null in Id.
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' The text is converted by the base helper, and the result is written back
					' through the typed Id setter. The stored value therefore takes the same path
					' as a direct assignment to Id.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Consecutivo As String
			Get
				If Me.IsColumnNull(ColumnNames.Consecutivo) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
				End If
			End Get
			Set(ByVal Value As String)
				' As with s_Id, both "" and Nothing store null. For example, assigning "7" sets
				' Consecutivo to the converted value, while assigning "" clears it.
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else
					Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_FuentePQR As String
			Get
				If Me.IsColumnNull(ColumnNames.FuentePQR) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.FuentePQR)
				End If
			End Get
			Set(ByVal Value As String)
				' An empty string cannot be kept as a real value through this property: it always
				' becomes database null. Assign FuentePQR directly to store "".
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.FuentePQR)
				Else
					Me.FuentePQR = MyBase.SetStringAsString(ColumnNames.FuentePQR, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Cargo As String
			Get
				If Me.IsColumnNull(ColumnNames.Cargo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Cargo)
				End If
			End Get
			Set(ByVal Value As String)
				' Same empty-to-null rule as the other string properties. Non-empty text goes
				' through SetStringAsString and then the typed Cargo setter.
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Cargo)
				Else
					Me.Cargo = MyBase.SetStringAsString(ColumnNames.Cargo, Value)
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
				' Same empty-to-null rule. Non-empty text is routed through the typed Nombre
				' setter.
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Nombre)
				Else
					Me.Nombre = MyBase.SetStringAsString(ColumnNames.Nombre, Value)
				End If
			End Set
		End Property


	#End Region  	
	
	#Region "Where Clause"
    ''' <summary>
    ''' Lazily creates one WhereClause per entity and keeps it until FlushData clears _whereClause,
    ''' so repeated reads share the same cached parameters.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
		Get
			If nothing Is Me._whereClause Then
				Me._whereClause = new WhereClause(Me)
			End If
			Return Me._whereClause
		End Get
    End Property
   
    ''' <summary>
    ''' Same lazy pattern as Where, for aggregate parameters.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If nothing Is Me._aggregateClause Then
				Me._aggregateClause = new AggregateClause(Me)
			End If
			Return Me._aggregateClause
		End Get
    End Property
	
	Private _whereClause As WhereClause = Nothing
	Private _aggregateClause as AggregateClause = Nothing
	#End Region	

  		
	#Region "WhereParameter TearOff's"
	''' <summary>
	''' Each column property caches the parameter it gets from TearOff, so reading Where.Id many
	''' times registers just one condition on Id.
	''' </summary>
	Public class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
        End Sub
      
		''' <summary>
		''' The TearOff object itself is created once. Its properties, unlike this class's, register
		''' a new parameter on every read.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
				End If

                Return _tearOff
            End Get
        End Property

		Public ReadOnly Property Id() As WhereParameter
			Get		
				' First read creates and registers the equality condition for Id through TearOff.
				' Later reads return that same object without adding another condition.
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Consecutivo() As WhereParameter
			Get		
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property

		Public ReadOnly Property FuentePQR() As WhereParameter
			Get		
				If _FuentePQR_W Is Nothing Then
					_FuentePQR_W = TearOff.FuentePQR
				End If
				Return _FuentePQR_W
			End Get
		End Property

		Public ReadOnly Property Cargo() As WhereParameter
			Get		
				If _Cargo_W Is Nothing Then
					_Cargo_W = TearOff.Cargo
				End If
				Return _Cargo_W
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

		Private _Id_W As WhereParameter = Nothing
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _FuentePQR_W As WhereParameter = Nothing
		Private _Cargo_W As WhereParameter = Nothing
		Private _Nombre_W As WhereParameter = Nothing

		''' <summary>
		''' Both steps are needed together. Clearing only the cache would leave the old conditions
		''' registered in the Query, and flushing only the Query would leave cached parameters that
		''' later reads return but that are no longer registered.
		''' </summary>
		Public Sub WhereClauseReset()

			_Id_W = Nothing
			_Consecutivo_W = Nothing
			_FuentePQR_W = Nothing
			_Cargo_W = Nothing
			_Nombre_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
		''' <summary>
		''' Use this when one column needs more than one condition. Two reads of TearOff.Id add two
		''' separate Id conditions to the Query.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					' Starts with the Equal operand and binds the column name to a fresh Id
					' SqlParameter. Reaching _clause._entity works because a nested class can read
					' the outer class's private fields.
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					' Registration happens inside the getter, so merely reading this property adds
					' a condition to the query.
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property FuentePQR() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.FuentePQR, Parameters.FuentePQR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Cargo() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Cargo, Parameters.Cargo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property Nombre() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Nombre, Parameters.Nombre, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property


			Private _clause as WhereClause
		End Class

	End Class
	#End Region	

	#Region "Aggregate Clause"
	''' <summary>
	''' Parallel to WhereClause: column properties cache one AggregateParameter each, while TearOff
	''' creates and registers a new one on every read.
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

		Public ReadOnly Property Id() As AggregateParameter
			Get
				' First read registers an aggregate parameter for Id with the entity's Query.
				' Later reads return the cached one.
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Consecutivo() As AggregateParameter
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property

		Public ReadOnly Property FuentePQR() As AggregateParameter
			Get
				If _FuentePQR_W Is Nothing Then
					_FuentePQR_W = TearOff.FuentePQR
				End If
				Return _FuentePQR_W
			End Get
		End Property

		Public ReadOnly Property Cargo() As AggregateParameter
			Get
				If _Cargo_W Is Nothing Then
					_Cargo_W = TearOff.Cargo
				End If
				Return _Cargo_W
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

		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _FuentePQR_W As AggregateParameter = Nothing
		Private _Cargo_W As AggregateParameter = Nothing
		Private _Nombre_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached aggregate parameters and flushes them from the Query for the same
		''' reason WhereClauseReset does both.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_FuentePQR_W = Nothing
		_Cargo_W = Nothing
		_Nombre_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		Public ReadOnly Property Id() As AggregateParameter
			Get
				' No operand is passed here, unlike the where parameters. The column name and a
				' fresh SqlParameter are all the aggregate receives.
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
				' As with the where tear-off, each read of this property adds another aggregate
				' parameter to the Query.
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property Consecutivo() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property FuentePQR() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.FuentePQR, Parameters.FuentePQR)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property Cargo() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.Cargo, Parameters.Cargo)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property

		Public ReadOnly Property Nombre() As AggregateParameter
			Get
				Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.Nombre, Parameters.Nombre)
				Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
				Return aggregateParam
			End Get
		End Property


			Private _clause as AggregateClause
		End Class

	End Class


	#End Region	
	
	#Region "Saving Pre Operations"
	
	''' <summary>
	''' Builds the insert command with all five column parameters. Id is turned into an output
	''' parameter so the value the procedure writes back can reach the row's Id column through its
	''' SourceColumn binding.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
      Dim cmdToExecute As SqlClient.SqlCommand = new SqlClient.SqlCommand
      cmdToExecute.CommandType = CommandType.StoredProcedure
      cmdToExecute.CommandText = "[" & Me.SchemaStoredProcedure & "proc_DetallesPeticionesQuejasReclamosInsert]"

	  CreateParameters(cmdToExecute)
		
	  Dim p As SqlClient.SqlParameter
	  ' The lookup uses a throwaway parameter only for its name "@Id". It must run after
	  ' CreateParameters, because a SqlParameterCollection throws when asked for a name it does
	  ' not hold.
	  p = cmdToExecute.Parameters(Parameters.Id.ParameterName)
      p.Direction = ParameterDirection.Output

	  Return cmdToExecute
	End Function
	
	
	''' <summary>
	''' Sends all five columns as input values taken from each row's Current version; Id identifies
	''' the row to the procedure.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
      Dim cmdToExecute As SqlClient.SqlCommand = new SqlClient.SqlCommand
	  cmdToExecute.CommandType = CommandType.StoredProcedure

	  cmdToExecute.CommandText = "[" & Me.SchemaStoredProcedure & "proc_DetallesPeticionesQuejasReclamosUpdate]"
      CreateParameters(cmdToExecute)

	  return cmdToExecute 
    End Function
	
	''' <summary>
	''' Only Id is sent, taken from the Current version of the row being deleted.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
      Dim cmdToExecute As SqlClient.SqlCommand = new SqlClient.SqlCommand
 	
	  cmdToExecute.CommandType = CommandType.StoredProcedure
	  cmdToExecute.CommandText = "[" & Me.SchemaStoredProcedure & "proc_DetallesPeticionesQuejasReclamosDelete]"

	  Dim p As SqlParameter
	  ' A fresh parameter from Parameters.Id is added here, because CreateParameters is not called
	  ' for deletes.
	  p = cmdToExecute.Parameters.Add(Parameters.Id)
	  p.SourceColumn = ColumnNames.Id
	  p.SourceVersion = DataRowVersion.Current


	  return cmdToExecute 
    End Function
	
	''' <summary>
	''' Adds one fresh parameter per column, each bound by SourceColumn to the column of the same
	''' name and reading the row's Current version. An adapter saving a row therefore fills every
	''' parameter from that row. The insert and update commands share this list.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlClient.SqlCommand)
	
  	  Dim p As SqlParameter
	  p = cmd.Parameters.Add(Parameters.Id)
	  p.SourceColumn = ColumnNames.Id
	  p.SourceVersion = DataRowVersion.Current

	  p = cmd.Parameters.Add(Parameters.Consecutivo)
	  p.SourceColumn = ColumnNames.Consecutivo
	  p.SourceVersion = DataRowVersion.Current

	  p = cmd.Parameters.Add(Parameters.FuentePQR)
	  p.SourceColumn = ColumnNames.FuentePQR
	  p.SourceVersion = DataRowVersion.Current

	  p = cmd.Parameters.Add(Parameters.Cargo)
	  p.SourceColumn = ColumnNames.Cargo
	  p.SourceVersion = DataRowVersion.Current

	  p = cmd.Parameters.Add(Parameters.Nombre)
	  p.SourceColumn = ColumnNames.Nombre
	  p.SourceVersion = DataRowVersion.Current


	End Sub
	#End Region	
	
End Class
