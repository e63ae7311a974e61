' Maps the TBLSEXOS table and its two string columns, CODIGO and NOMBRE, onto a dOOdads
' SqlClientEntity so that rows can be loaded, edited and saved through stored procedures. LoadAll
' or LoadByPrimaryKey fill the base entity's data. The typed and s_ properties then read and write
' the current row, and the base class gets its insert, update and delete commands from the three
' Get...Command overrides. Where and Aggregate hand out clause objects, built on first use, that
' push parameters into the entity's Query. FlushData discards those clause objects together with
' the loaded data.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

Public MustInherit Class _TBLSEXOS
    Inherits SqlClientEntity

	''' <summary>
	''' Both the query source and the mapping name are set to the bare table name TBLSEXOS.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "TBLSEXOS"
		Me.MappingName = "TBLSEXOS"
	End Sub

#Region "Where Clause"
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Each read of a property here builds a new WhereParameter and appends it to the entity's
        ''' Query, so reading CODIGO twice adds two conditions on the same column, for example a
        ''' lower and an upper bound.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
			Public ReadOnly Property CODIGO() As WhereParameter
				Get
					' Parameters.CODIGO builds a new SqlParameter on every read, so this condition
					' never shares an instance that is already in another parameter collection.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NOMBRE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' Unlike the tear-off, this caches the first parameter it creates. Repeated reads return
		''' the same object, and the Query gets only one CODIGO condition until WhereClauseReset
		''' runs.
		''' </summary>
		Public ReadOnly Property CODIGO() As WhereParameter 
			Get
				If _CODIGO_W Is Nothing Then
					_CODIGO_W = TearOff.CODIGO
				End If
				Return _CODIGO_W
			End Get
		End Property

		Public ReadOnly Property NOMBRE() As WhereParameter 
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
		''' Clearing the cached fields and flushing the Query belong together. If only the Query
		''' were flushed, the cached parameters would be handed back without being re-added, and
		''' their conditions would be missing from the query.
		''' </summary>
		Public Sub WhereClauseReset()

			_CODIGO_W = Nothing
			_NOMBRE_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' One tear-off is created per clause and reused; all its properties reach the entity
		''' through this clause's _entity.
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
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause, but it feeds the Query's aggregate list through AddAggregateParameter
    ''' instead of its where list.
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

		Private _tearOff As TearOffAggregateParameter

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
		''' As with WhereClauseReset, the caches are cleared together with the flush, so the next
		''' CODIGO or NOMBRE read adds a new parameter.
		''' </summary>
		Public Sub AggregateClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity

#Region "TearOff's"
		''' <summary>
		''' Every property read adds another aggregate parameter to the Query; only the cached
		''' properties of AggregateClause avoid duplicates.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property CODIGO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NOMBRE() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Private _clause as AggregateClause
		End Class
#End Region	

    End Class
#End Region	

	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub

    ''' <summary>
    ''' The clause objects are dropped before the base flush, so the next Where or Aggregate access
    ''' builds new ones with empty caches.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
	

	''' <summary>
	''' Each property returns a new SqlParameter on every read. The VarChar sizes cap what SqlClient
	''' sends, so a CODIGO of "AB" goes out as "A", and NOMBRE is cut at 50 characters.
	''' </summary>
	Protected class Parameters
		
		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 1)
			End Get
		End Property
		
		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 50)
			End Get
		End Property
		

	End Class
	
	''' <summary>
	''' No parameters are passed; the Boolean is whatever LoadFromSql reports for the procedure's
	''' result.
	''' </summary>
	Public Function LoadAll() As Boolean
	
        Dim parms As ListDictionary = Nothing
        Return MyBase.LoadFromSql("[" + SchemaStoredProcedure + "proc_TBLSEXOSLoadAll]", parms)
		
	End Function	

	Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean
	
        Dim parms As ListDictionary = New ListDictionary()
		parms.Add(Parameters.CODIGO, CODIGO)            
		
        Return MyBase.LoadFromSql("[" + SchemaStoredProcedure + "proc_TBLSEXOSLoadByPrimaryKey]", parms)
		
	End Function	

#Region "Properties" 
	Public Overridable Property CODIGO As String
		
		Get
			Return MyBase.GetString(ColumnNames.CODIGO)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.CODIGO, value)
		End Set
		
	End Property
    Public Overridable Property NOMBRE As String
		
		Get
			Return MyBase.GetString(ColumnNames.NOMBRE)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.NOMBRE, value)
		End Set
		
	End Property

#End Region	

#Region "String Properties" 

	''' <summary>
	''' A null column reads as an empty string, and an empty string writes null. Because VB's =
	''' treats Nothing as equal to String.Empty, assigning Nothing also nulls the column.
	''' </summary>
	Public Overridable Property s_CODIGO As String
		Get
			If Me.IsColumnNull(ColumnNames.CODIGO) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CODIGO)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CODIGO)
			Else
				Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_NOMBRE As String
		Get
			If Me.IsColumnNull(ColumnNames.NOMBRE) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.NOMBRE)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.NOMBRE)
			Else
				Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
			End If
		End Set
		
	End Property


#End Region  	

#Region "Where Clause"
    Private _whereClause As WhereClause = Nothing
	
    ''' <summary>
    ''' The clause is built on first access and kept until FlushData clears it, so conditions added
    ''' through it accumulate on this entity's Query.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = new WhereClause(Me)
			End If
	
			Return _whereClause
		End Get
	End Property
#End Region	

#Region "Aggregate Clause"
    Private _aggregateClause As AggregateClause = Nothing
	
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = new AggregateClause(Me)
			End If
	
			Return _aggregateClause
		End Get
	End Property
#End Region	

	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + SchemaStoredProcedure + "proc_TBLSEXOSInsert]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + SchemaStoredProcedure + "proc_TBLSEXOSUpdate]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + SchemaStoredProcedure + "proc_TBLSEXOSDelete]"
		
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current


		Return cmd

	End Function	
	
	''' <summary>
	''' SourceColumn ties each parameter to a DataTable column, so the value is taken from each
	''' changed row when the command runs. A new column needs an entry here as well as in Parameters
	''' and ColumnNames.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	''' <summary>
	''' ToPropertyName fills a shared Hashtable on its first call. An unknown column name returns
	''' Nothing, and a known one maps to the identical property name.
	''' </summary>
	Public Class ColumnNames
	
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"


		Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
				
                ht = new Hashtable
				
				ht(CODIGO) = _TBLSEXOS.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLSEXOS.PropertyNames.NOMBRE

			End If
			
			Return ht(columnName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	
	''' <summary>
	''' This is the reverse lookup of ColumnNames.ToPropertyName, built the same lazy way; it
	''' returns Nothing for a name it does not hold.
	''' </summary>
	Public Class PropertyNames
	
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"

		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
            If ht Is Nothing Then
			
				ht = new Hashtable

				ht(CODIGO) = _TBLSEXOS.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLSEXOS.ColumnNames.NOMBRE

			End If
			
			Return ht(propertyName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing
			
	End Class
	
	''' <summary>
	''' These are the names of the s_ string properties, for code that binds to those properties by
	''' name.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const CODIGO As String = "s_CODIGO"
		Public Const NOMBRE As String = "s_NOMBRE"

	End Class
	

End Class
