Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Product subgroup catalogue: key CODIGO (SUBGRUPO is VarChar(6) in TBLPRODUCTOSN) and NOMBRE, sized as in TBLGRUPOS.
''' </summary>
Public MustInherit Class _TBLSUBGRUPOS
    Inherits SqlClientEntity

	''' <summary>
	''' QuerySource names the table the loads read from, and MappingName names the table that the
	''' loaded data is mapped to; both are this table's name.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "TBLSUBGRUPOS"
		Me.MappingName = "TBLSUBGRUPOS"
	End Sub

#Region "Where Clause"
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Each read of a property here builds a new parameter and appends it to the entity's
        ''' query. Reading CODIGO twice therefore adds two CODIGO filters, which is how one column
        ''' gets more than one condition.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


			Public ReadOnly Property CODIGO() As WhereParameter
				Get
					' No operand is passed, so the comparison is whatever WhereParameter applies
					' when given only a column name and a SqlParameter. Parameters.CODIGO supplies
					' a newly built VarChar(6) instance.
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
		''' Only the first read goes through TearOff and registers a parameter. Later reads return
		''' the same cached object, so setting its value twice changes one filter instead of adding
		''' a second.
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
		''' Clearing the cached fields and flushing the query must happen together. Without the
		''' flush the old filters stay in the query. Without the clear, later reads would return
		''' parameters that are no longer in it. After a reset, the next read of CODIGO registers a
		''' new parameter.
		''' </summary>
		Public Sub WhereClauseReset()

			_CODIGO_W = Nothing
			_NOMBRE_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		''' <summary>
		''' The entity is kept so that the tear-off properties can reach its Query when they
		''' register parameters.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Built on first use and then reused; it holds a back reference to this clause so that it
		''' can reach the entity.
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
    ''' Applies the same rules as WhereClause to aggregates: the cached properties register once,
    ''' TearOff registers on every read, and AggregateClauseReset clears both the cache and the
    ''' query's aggregate list.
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
		''' Drops the cached aggregate parameters and flushes them from the query together, for the
		''' same reason as WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity

#Region "TearOff's"
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property CODIGO() As AggregateParameter
				Get
					' Every read of this property appends another aggregate on CODIGO to the
					' query, even when one already exists.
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

	''' <summary>
	''' Only forwards to the base AddNew and adds nothing of its own.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub

    ''' <summary>
    ''' With both clause objects dropped, the next access to Where or Aggregate builds a new clause
    ''' with empty caches. Its properties then register parameters again instead of returning ones
    ''' left over from before the flush.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
	

	Protected class Parameters
		
		''' <summary>
		''' A new SqlParameter is built on each access because one instance cannot belong to two
		''' SqlParameterCollections. The load, insert, update and delete commands each get their
		''' own. The key is declared VarChar(6).
		''' </summary>
		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				' NOMBRE is declared VarChar(30); this size must match the stored procedure
				' parameters that receive it.
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 30)
			End Get
		End Property
		

	End Class
	
	Public Function LoadAll() As Boolean
	
        ' The LoadAll procedure takes no parameters, so Nothing is passed instead of an empty
        ' dictionary.
        Dim parms As ListDictionary = Nothing
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLSUBGRUPOSLoadAll]", parms, CommandType.StoredProcedure)
		
	End Function	

	Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean
	
        Dim parms As ListDictionary = New ListDictionary()
		parms.Add(Parameters.CODIGO, CODIGO)
		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLSUBGRUPOSLoadByPrimaryKey]", parms, CommandType.StoredProcedure)
		
	End Function	

#Region "Properties" 
	''' <summary>
	''' Typed access to the current row's CODIGO through the base entity's GetString and SetString.
	''' </summary>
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
	''' Reading maps a null column to an empty string, and setting an empty string stores null.
	''' Setting "" and then reading therefore gives "", and null cannot be told apart from empty
	''' through this property.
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
				' Non-empty text goes through SetStringAsString, and the result is written through
				' the typed CODIGO property.
				Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' Same null and empty rule as s_CODIGO, applied to NOMBRE.
	''' </summary>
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
    ''' Created on first access and kept until FlushData clears it, so all filters added through
    ''' Where collect on one clause and its caches.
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
	
	''' <summary>
	''' Created lazily like Where and also discarded by FlushData.
	''' </summary>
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
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLSUBGRUPOSInsert]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLSUBGRUPOSUpdate]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	''' <summary>
	''' Delete sends only the key, which the adapter reads from the row's current version.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLSUBGRUPOSDelete]"
		
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current


		Return cmd

	End Function	
	
	''' <summary>
	''' Each parameter is bound by SourceColumn to the column of the same name, with SourceVersion
	''' Current. When an adapter runs the command, the values come from the current version of the
	''' row being saved.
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
	
	Public Class ColumnNames
	
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"

		''' <summary>
		''' The map is built on the first call and kept in a shared field. A name that is not in the
		''' map returns Nothing. Column and property names are identical here, so this map and the
		''' one in PropertyNames mirror each other.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
				
                ht = new Hashtable
				
				ht(CODIGO) = _TBLSUBGRUPOS.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLSUBGRUPOS.PropertyNames.NOMBRE

			End If
			
			Return ht(columnName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	
	Public Class PropertyNames
	
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"

		''' <summary>
		''' Same lazy shared map, in the other direction, from property name to column name.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
            If ht Is Nothing Then
			
				ht = new Hashtable

				ht(CODIGO) = _TBLSUBGRUPOS.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLSUBGRUPOS.ColumnNames.NOMBRE

			End If
			
			Return ht(propertyName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing
			
	End Class
	
	''' <summary>
	''' Names of the s_ properties, which read and write the columns as text.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const CODIGO As String = "s_CODIGO"
		Public Const NOMBRE As String = "s_NOMBRE"

	End Class
	

End Class
