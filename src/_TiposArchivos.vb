' Maps the TiposArchivos table onto a row-based entity holding two string columns, Codigo and
' Nombre, with Codigo as the only value sent to the load-by-key and delete procedures. Data is
' loaded by running stored procedures through LoadFromSql, and insert, update and delete commands
' are stored procedure calls whose parameters bind to DataTable columns by name. Typed properties
' read and write the current row, and the s_ properties convert database null to and from empty
' strings. Where and Aggregate lazily create clause objects that add parameters to the entity's
' Query, and FlushData discards both so the next access starts from new clause objects.
Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so it is used through a derived class; the constructor sets both the query
''' source and the mapping to the TiposArchivos table.
''' </summary>
Public MustInherit Class _TiposArchivos
	Inherits SqlClientEntity

	Public Sub New() 
		Me.QuerySource = "TiposArchivos"
		Me.MappingName = "TiposArchivos"
	End Sub

	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Dropping the clause objects before the base flush makes the next Where or Aggregate access
	''' build a new clause rather than hand back parameters cached for the previous data.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing		
		MyBase.FlushData()
	End Sub
	
	'=================================================================
	'  	Public Function LoadAll() As Boolean
	'=================================================================
	'  Loads all of the records in the database, and sets the currentRow to the first row
	'=================================================================
	Public Function LoadAll() As Boolean
	
		' No arguments are needed by the load-all procedure, so the parameter list is null.
		Dim parameters As ListDictionary = Nothing
		
		' The command text is the SchemaStoredProcedure prefix joined to the procedure name,
		' wrapped in a single pair of brackets.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TiposArchivosLoadAll]", parameters, CommandType.StoredProcedure)
		
	End Function

	'=================================================================
	'  Public Overridable Function LoadByPrimaryKey()  As Boolean
	'=================================================================
	'  Loads a single row of via the primary key
	'=================================================================
	Public Overridable Function LoadByPrimaryKey(ByVal Codigo As String) As Boolean

		' The key of each entry is the @Codigo SqlParameter definition, declared VarChar with size
		' 4; the value is the string supplied by the caller.
		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_TiposArchivos.Parameters.Codigo, Codigo)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TiposArchivosLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' A fresh SqlParameter is returned on every access, so no instance is shared between commands;
	''' the same SqlParameter cannot belong to two parameter collections at once. Codigo is declared
	''' VarChar(4) and Nombre VarChar(4000).
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Codigo As SqlParameter
			Get
				Return New SqlParameter("@Codigo", SqlDbType.VarChar, 4)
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
	Public class ColumnNames
		
		Public Const Codigo As String = "Codigo"
		Public Const Nombre As String = "Nombre"

		''' <summary>
		''' Translates a column name to a property name using a shared table built on the first
		''' call; names missing from the table give Nothing. Both entries map a name to identical
		''' text, e.g. "Codigo" gives "Codigo".
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Codigo) = _TiposArchivos.PropertyNames.Codigo
				ht(Nombre) = _TiposArchivos.PropertyNames.Nombre

			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Codigo As String = "Codigo"
		Public Const Nombre As String = "Nombre"

		''' <summary>
		''' Inverse lookup of ColumnNames.ToPropertyName, filled lazily in its own table; a property
		''' name that is not present gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Codigo) = _TiposArchivos.ColumnNames.Codigo
				ht(Nombre) = _TiposArchivos.ColumnNames.Nombre

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string-form properties, for use where properties are referred to by name.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Codigo As String = "s_Codigo"
		Public Const Nombre As String = "s_Nombre"

	End Class
	#End Region		
		
	#Region "Properties" 
		''' <summary>
		''' Gets and sets the Codigo column of the current row through the base class's string
		''' accessors.
		''' </summary>
		Public Overridable Property Codigo As String
			Get
				Return Me.GetString(ColumnNames.Codigo)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.Codigo, Value)
			End Set
		End Property

		Public Overridable Property Nombre As String
			Get
				Return Me.GetString(ColumnNames.Nombre)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.Nombre, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' Returns an empty string for a null column, so the getter never yields Nothing.
		''' </summary>
		Public Overridable Property s_Codigo As String
			Get
				If Me.IsColumnNull(ColumnNames.Codigo) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Codigo)
				End If
			End Get
			Set(ByVal Value As String)
				' Because VB's = treats Nothing as equal to "", assigning either sets the column
				' to database null; other values pass through SetStringAsString and the result is
				' stored via the typed Codigo property.
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Codigo)
				Else
					Me.Codigo = Me.SetStringAsString(ColumnNames.Codigo, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Applies the s_Codigo null handling to Nombre: setting s_Nombre to "" stores null, and
		''' reading it back returns "".
		''' </summary>
		Public Overridable Property s_Nombre As String
			Get
				If Me.IsColumnNull(ColumnNames.Nombre) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Nombre)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Nombre)
				Else
					Me.Nombre = Me.SetStringAsString(ColumnNames.Nombre, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Built on first access and held until FlushData resets it, so all conditions set through it
    ''' go to the same Query.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get

            If Me._whereClause Is Nothing Then
                Me._whereClause = New WhereClause(Me)
            End If

            Return Me._whereClause

        End Get

    End Property

    Private _whereClause As WhereClause = nothing

    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
				
        ''' <summary>
        ''' Only one tear-off object is made per clause; later reads reuse it.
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
				''' Every read of a property here creates another WhereParameter using the Equal
				''' operand and adds it to the entity's Query, so two reads of Nombre give two
				''' separate conditions on that column, which allows several conditions on one
				''' column.
				''' </summary>
				Public Class TearOffWhereParameter

					Public Sub New(ByVal clause As WhereClause)
						Me._clause = clause
					End Sub
				
	
					Public ReadOnly Property Codigo() As WhereParameter
						Get
							Dim where As WhereParameter = New WhereParameter(ColumnNames.Codigo, Parameters.Codigo, WhereParameter.Operand.Equal)
							Me._clause._entity.Query.AddWhereParemeter(where)
							Return where
						End Get
					End Property

					Public ReadOnly Property Nombre() As WhereParameter
						Get
							Dim where As WhereParameter = New WhereParameter(ColumnNames.Nombre, Parameters.Nombre, WhereParameter.Operand.Equal)
							Me._clause._entity.Query.AddWhereParemeter(where)
							Return where
						End Get
					End Property


					Private _clause as WhereClause
				End Class
				
				''' <summary>
				''' Keeps the first parameter taken from TearOff, so reading Where.Codigo again
				''' returns the same condition and does not register another.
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

				Private _Codigo_W As WhereParameter = nothing
				Private _Nombre_W As WhereParameter = nothing

			''' <summary>
			''' The cache and the Query's where parameters are reset together; resetting only one
			''' would leave cached parameters that are no longer in the query, or conditions in the
			''' query that the cache no longer tracks.
			''' </summary>
			Public Sub WhereClauseReset()


			_Codigo_W = Nothing
			_Nombre_W = Nothing
				Me._entity.Query.FlushWhereParameters()

			End Sub
		
			Private _entity As BusinessEntity
			Private _tearOff As TearOffWhereParameter
    End Class    
		
	#End Region	
	
	#Region "Aggregate Clause"
    Public ReadOnly Property Aggregate() As AggregateClause
        Get

            If Me._aggregateClause Is Nothing Then
                Me._aggregateClause = New AggregateClause(Me)
            End If

            Return Me._aggregateClause

        End Get

    End Property

    Private _aggregateClause As AggregateClause = nothing

    ''' <summary>
    ''' Same pattern as WhereClause, for aggregates: TearOff properties register a new
    ''' AggregateParameter on each read, and the Codigo and Nombre properties cache the first.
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

				Public Class TearOffAggregateParameter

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

				Private _Codigo_W As AggregateParameter = nothing
				Private _Nombre_W As AggregateParameter = nothing

			''' <summary>
			''' Empties the cached aggregate parameters and the Query's aggregate list in one step
			''' so they stay consistent.
			''' </summary>
			Public Sub AggregateClauseReset()


			_Codigo_W = Nothing
			_Nombre_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

			End Sub
		
			Private _entity As BusinessEntity
			Private _tearOff As TearOffAggregateParameter
    End Class    
		
	#End Region	


	
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TiposArchivosInsert]" 
	
		' Create the parameters
		Me.CreateParameters(cmd)

		Return cmd

	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
	Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TiposArchivosUpdate]" 
	
		' Create the parameters
		Me.CreateParameters(cmd)

		Return cmd
	  
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TiposArchivosDelete]" 
		
		Dim p As SqlParameter 
		p = cmd.Parameters.Add(Parameters.Codigo)
		p.SourceColumn = ColumnNames.Codigo
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	  
	End Function	
	
	''' <summary>
	''' Setting SourceColumn binds each parameter to a DataTable column, so running the command for
	''' a row fills the parameter from that row's value of the chosen version; Codigo is added
	''' first, then Nombre.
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
