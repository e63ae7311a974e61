' Maps rows of the TBLPUCCLASES table onto a data entity that loads, filters, aggregates and saves
' through stored procedures. The table has a one-character CODIGO key and a NOMBRE text column.
' LoadAll and LoadByPrimaryKey pass a procedure name and an optional parameter dictionary to the
' base LoadFromSql. Typed and s_ string properties read and write the current row by column name.
' The Where and Aggregate builders add parameters to the entity's shared Query object, and the
' Get*Command overrides supply the insert, update and delete procedures, binding each parameter to
' its source column.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

'<summary>
' This object represents the properties and methods of a row in the table TBLPUCCLASES.
'</summary>
Public MustInherit Class _TBLPUCCLASES
    Inherits SqlClientEntity

    ''' <summary>
    ''' Where creates this on first use and FlushData drops it, so after a flush the next query
    ''' starts with a new builder.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
    Private _aggregateClause As AggregateClause = Nothing

    ''' <summary>
    ''' The query source and the mapping name are both the bare table name; the stored procedure
    ''' names below are built on their own from SchemaStoredProcedure.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "TBLPUCCLASES"
        Me.MappingName = "TBLPUCCLASES"
    End Sub

    '=================================================================
    '  Public Overrides Sub AddNew()
    '=================================================================
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub

	''' <summary>
	''' The cached builders are cleared before the base flush, so where or aggregate parameters
	''' cached in them are not handed back on the next Where or Aggregate read.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	
	' ALL FILL METHODS
	
	Public Function LoadAll() As Boolean
	
		' Nothing means the procedure is called with no arguments.
		Dim parms As ListDictionary = nothing
		

    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLPUCCLASESLoadAll]", parms, CommandType.StoredProcedure)

	End Function

	' ALL LOAD BY PRIMARY KEY METHODS
	
	Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

		' The dictionary key is a new SqlParameter object rather than a name string, so the key
		' carries the parameter's type and size (Char, length 1).
		Dim parms As ListDictionary = New ListDictionary()
		parms.Add(_TBLPUCCLASES.Parameters.CODIGO, CODIGO)

		' The Boolean comes straight from LoadFromSql, and CODIGO is passed unchanged, with no
		' trimming or padding here.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLPUCCLASESLoadByPrimaryKey]", parms, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every read, so every command and where or
	''' aggregate parameter gets its own instance; an ADO.NET parameter can belong to only one
	''' parameter collection at a time.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				' CODIGO is fixed-width char of length 1 in this table.
				Return New SqlParameter("@CODIGO", SqlDbType.Char, 1)
			End Get
		End Property

		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return New SqlParameter("@NOMBRE", SqlDbType.Char, 4000)
			End Get
		End Property


	End Class
	#End Region	

	#Region "ColumnNames"
	Public class ColumnNames
		
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"

		''' <summary>
		''' The lookup table is built on the first call and reused after that. A name that is not a
		''' key gives Nothing, because a Hashtable returns Nothing for a missing key:
		''' ToPropertyName("NOMBRE") returns "NOMBRE", and ToPropertyName("X") returns Nothing.
		''' </summary>
		Shared Function ToPropertyName(columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
					ht(CODIGO) = _TBLPUCCLASES.PropertyNames.CODIGO
					ht(NOMBRE) = _TBLPUCCLASES.PropertyNames.NOMBRE
	
			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		Shared ht As Hashtable
		
	End Class	
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
	
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"

		Shared Function ToColumnName(propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
					ht(CODIGO) = _TBLPUCCLASES.ColumnNames.CODIGO
					ht(NOMBRE) = _TBLPUCCLASES.ColumnNames.NOMBRE
	
			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared ht As hashtable
		
	End Class	
	#End Region

	#Region "StringPropertyNames"
	''' <summary>
	''' These are the names of the s_ properties below, which expose each column as text and show
	''' database null as an empty string.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const CODIGO As String = "s_CODIGO"
		Public Const NOMBRE As String = "s_NOMBRE"

	End Class	
	#End Region		
	
	#Region "Properties"  
		Public Overridable Property CODIGO As String
			Get
				Return Me.GetString(ColumnNames.CODIGO)
			End Get
			Set(Value As String)
				Me.SetString(ColumnNames.CODIGO, Value)
			End Set
		End Property

		Public Overridable Property NOMBRE As String
			Get
				Return Me.GetString(ColumnNames.NOMBRE)
			End Get
			Set(Value As String)
				Me.SetString(ColumnNames.NOMBRE, Value)
			End Set
		End Property


	#End Region  

	#Region "String Properties" 

		''' <summary>
		''' A null column reads as String.Empty, so through this property a null cannot be told
		''' apart from a stored empty value.
		''' </summary>
		Public Overridable Property s_CODIGO As String
			Get
				If Me.IsColumnNull(ColumnNames.CODIGO) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.CODIGO)
				End If
			End Get
			Set
			
				' VB string equality treats Nothing as equal to String.Empty, so assigning either
				' Nothing or "" sets the column to database null.
				If String.Empty = value Then 
					Me.SetColumnNull(ColumnNames.CODIGO)
				Else
					' Non-empty text goes through SetStringAsString, and the returned string is
					' stored through the typed CODIGO property.
					Me.CODIGO = Me.SetStringAsString(ColumnNames.CODIGO, value)
				End If
			
			End Set
		End Property

		Public Overridable Property s_NOMBRE As String
			Get
				If Me.IsColumnNull(ColumnNames.NOMBRE) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.NOMBRE)
				End If
			End Get
			Set
			
				If String.Empty = value Then 
					Me.SetColumnNull(ColumnNames.NOMBRE)
				Else
					Me.NOMBRE = Me.SetStringAsString(ColumnNames.NOMBRE, value)
				End If
			
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"

	''' <summary>
	''' There is one WhereClause per entity, reused across reads until FlushData clears it.
	''' </summary>
	Public ReadOnly Property Where() As WhereClause
		Get
			if _whereClause is nothing
				_whereClause = new WhereClause(Me)
			end if
			Return _whereClause
		End Get
	End Property

	Public class WhereClause
			
		Public Sub New(entity As BusinessEntity)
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
		''' Only the first parameter made by TearOff.CODIGO is cached, so repeated reads of
		''' Where.CODIGO change one condition instead of adding more. Read TearOff.CODIGO directly
		''' to add a second condition on the same column.
		''' </summary>
		Public ReadOnly Property CODIGO As WhereParameter
			Get
				If _CODIGO_W Is Nothing Then
					_CODIGO_W = TearOff.CODIGO
				End If
				Return _CODIGO_W
			End Get
		End Property

		Public ReadOnly Property NOMBRE As WhereParameter
			Get
				If _NOMBRE_W Is Nothing Then
					_NOMBRE_W = TearOff.NOMBRE
				End If
				Return _NOMBRE_W
			End Get
		End Property


		Private _CODIGO_W As WhereParameter = Nothing
		Private _NOMBRE_W As WhereParameter = Nothing


		''' <summary>
		''' Both the cached parameters and the Query's where list are cleared, so they stay in step.
		''' If only one were cleared, the next read would either miss conditions or add them twice.
		''' </summary>
		Public Sub WhereClauseReset()

			_CODIGO_W = Nothing
			_NOMBRE_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter


		Public Class TearOffWhereParameter

			Public Sub New(clause As WhereClause)
				Me._clause = clause
			End Sub
	
	
			''' <summary>
			''' Unlike WhereClause.CODIGO, every read here creates and registers a new equality
			''' parameter on the entity's Query, so two reads add two conditions.
			''' </summary>
			Public ReadOnly Property CODIGO() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property NOMBRE() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property


			Private _clause as WhereClause
		End Class

	End Class
	#End Region	

	#Region "Aggregate Clause"
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			if _aggregateClause Is Nothing
				_aggregateClause = New AggregateClause(Me)
			end if

			Return _aggregateClause
		End Get
	End Property

    Public Class AggregateClause
			
		Public Sub New(entity As BusinessEntity)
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
		''' This caches like the where clause: the first read registers an aggregate parameter, and
		''' later reads return that same one.
		''' </summary>
		Public ReadOnly Property CODIGO() As AggregateParameter
			Get
				If _CODIGO_W Is Nothing Then
					_CODIGO_W = TearOff.CODIGO
				End If
				Return _CODIGO_W
			End Get
		End Property

		Public ReadOnly Property NOMBRE() As AggregateParameter
			Get
				If _NOMBRE_W Is Nothing Then
					_NOMBRE_W = TearOff.NOMBRE
				End If
				Return _NOMBRE_W
			End Get
		End Property

		Private _CODIGO_W As AggregateParameter = Nothing
		Private _NOMBRE_W As AggregateParameter = Nothing

		''' <summary>
		''' The cached aggregate parameters and the Query's aggregate list are cleared together.
		''' </summary>
		Public Sub AggregateClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter


		Public Class TearOffAggregateParameter
			Public Sub New(clause As AggregateClause)
				Me._clause = clause
			End Sub
		
			''' <summary>
			''' Every read adds one more aggregate parameter for CODIGO to the Query.
			''' </summary>
			Public ReadOnly Property CODIGO() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property NOMBRE() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property


			Private _clause as AggregateClause
		End Class

    End Class
	#End Region	

	Protected Overrides Function GetInsertCommand As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
     	cmd.CommandType = CommandType.StoredProcedure
       	cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPUCCLASESInsert]"
        Call Me.CreateParameters(cmd)
        
		Return cmd
		
	End Function
	
	Protected Overrides Function GetUpdateCommand As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand	
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPUCCLASESUpdate]"
        Call Me.CreateParameters(cmd)
		
		Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand	
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPUCCLASESDelete]"
		Dim p As SqlParameter

		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		Return cmd

	End Function	
	
	''' <summary>
	''' SourceColumn names the row column whose value fills each parameter when the command runs for
	''' a changed row. DataRowVersion.Current sends the value as it stands after edits.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand)
	
		Dim p As SqlParameter

		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
End Class
