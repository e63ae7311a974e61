' Maps the TiposAcciones table onto a row-based entity with two string columns, Codigo and Nombre,
' where Codigo is the only value passed to the load-by-key and delete procedures. Loading runs
' stored procedures through LoadFromSql, and inserts, updates and deletes are supplied as stored
' procedure commands whose parameters are bound to DataTable columns by name. Typed properties
' read and write the current row, while the s_ properties translate between database null and
' empty strings. Where and Aggregate lazily build clause objects that register parameters on the
' entity's Query, and FlushData drops both so later access builds fresh clause objects.
Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so it is used through a derived class; the constructor points both the
''' query source and the mapping at the TiposAcciones table.
''' </summary>
Public MustInherit Class _TiposAcciones
	Inherits SqlClientEntity

	Public Sub New() 
		Me.QuerySource = "TiposAcciones"
		Me.MappingName = "TiposAcciones"
	End Sub

	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' The cached clause objects are cleared before the base flush, so the next access to Where or
	''' Aggregate builds a new clause instead of returning parameters cached for the earlier data.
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
	
		' The load-all procedure takes no arguments, so a null parameter list is passed.
		Dim parameters As ListDictionary = Nothing
		
		' The procedure name is built as the SchemaStoredProcedure prefix followed by the
		' procedure name, all inside one pair of brackets.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TiposAccionesLoadAll]", parameters, CommandType.StoredProcedure)
		
	End Function

	'=================================================================
	'  Public Overridable Function LoadByPrimaryKey()  As Boolean
	'=================================================================
	'  Loads a single row of via the primary key
	'=================================================================
	Public Overridable Function LoadByPrimaryKey(ByVal Codigo As String) As Boolean

		' The dictionary is keyed by the SqlParameter definition for @Codigo, declared VarChar
		' with size 4, and holds the caller's string as its value.
		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_TiposAcciones.Parameters.Codigo, Codigo)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TiposAccionesLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every access, so each command or query gets its
	''' own instance; one SqlParameter cannot sit in two parameter collections at once. Declared
	''' sizes are VarChar(4) for Codigo and VarChar(4000) for Nombre.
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
		''' Maps a column name to a property name through a shared table filled on the first call; a
		''' name not in the table yields Nothing. Both names map to the same text, so "Nombre" gives
		''' "Nombre".
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Codigo) = _TiposAcciones.PropertyNames.Codigo
				ht(Nombre) = _TiposAcciones.PropertyNames.Nombre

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
		''' Reverse of ColumnNames.ToPropertyName, with its own lazily filled table; an unknown
		''' property name yields Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Codigo) = _TiposAcciones.ColumnNames.Codigo
				ht(Nombre) = _TiposAcciones.ColumnNames.Nombre

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string-form properties, for code that refers to them by name.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Codigo As String = "s_Codigo"
		Public Const Nombre As String = "s_Nombre"

	End Class
	#End Region		
		
	#Region "Properties" 
		''' <summary>
		''' Reads and writes the Codigo column of the current row through the base class's string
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
		''' A null column reads as an empty string, so this getter never returns Nothing.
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
				' The VB = operator treats Nothing and "" as equal, so assigning either one stores
				' a database null; any other value goes through SetStringAsString and its result
				' is written through the typed Codigo property.
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Codigo)
				Else
					Me.Codigo = Me.SetStringAsString(ColumnNames.Codigo, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null and empty-string mapping as s_Codigo, applied to Nombre: after s_Nombre = "",
		''' the column holds null and reading s_Nombre gives "".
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
    ''' Created on first access and kept until FlushData clears it, so every condition set through
    ''' it is registered on the same Query.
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
        ''' The tear-off object is created once per clause and reused afterwards.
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
				''' Each property access builds a new WhereParameter with the Equal operand and adds
				''' it to the entity's Query, so reading Codigo twice here registers two conditions
				''' on that column; this is how more than one condition is placed on one column.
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
				''' Caches the first parameter obtained from TearOff, so repeated reads of
				''' Where.Codigo return and register a single condition.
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
			''' Clears the cache and also flushes the Query's where parameters; emptying only the
			''' cache would leave old conditions in the query, and flushing only the query would
			''' leave cached parameters that are returned without being added again.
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
    ''' Mirrors WhereClause for aggregates: TearOff properties add a new AggregateParameter to the
    ''' Query on each access, while the Codigo and Nombre properties cache the first one.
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
			''' As in WhereClauseReset, the cached aggregate parameters and the Query's aggregate
			''' list must be emptied together to stay in step.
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
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TiposAccionesInsert]" 
	
		' Create the parameters
		Me.CreateParameters(cmd)

		Return cmd

	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
	Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TiposAccionesUpdate]" 
	
		' Create the parameters
		Me.CreateParameters(cmd)

		Return cmd
	  
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TiposAccionesDelete]" 
		
		Dim p As SqlParameter 
		p = cmd.Parameters.Add(Parameters.Codigo)
		p.SourceColumn = ColumnNames.Codigo
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	  
	End Function	
	
	''' <summary>
	''' SourceColumn ties each parameter to its DataTable column, so when the command runs for a row
	''' the parameter takes that row's value of the given version; parameters are added in the order
	''' Codigo, then Nombre.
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
