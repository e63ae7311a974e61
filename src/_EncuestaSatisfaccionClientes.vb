Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Header of DetallesEncuestaSatisfaccionClientes: identity key Consecutivo and Fecha, the columns that the other quality-form headers share.
''' </summary>
Public MustInherit Class _EncuestaSatisfaccionClientes
    Inherits SqlClientEntity

	''' <summary>
	''' Aims both the dynamic query and the data mapping at the EncuestaSatisfaccionClientes table,
	''' so conditions added through Where or Aggregate filter that table.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "EncuestaSatisfaccionClientes"
		Me.MappingName = "EncuestaSatisfaccionClientes"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Collects filter conditions by adding them straight to the entity's Query, which then holds
    ''' them until WhereClauseReset or a flush.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Every read of a property here builds and registers a brand-new condition. To put two
        ''' bounds on Fecha, for example a start and an end date, read Fecha twice here.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					' Pairs the Consecutivo column with a fresh Int parameter @Consecutivo, then
					' registers the condition before returning it for the caller to set a value
					' and operator.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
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


			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' Caches the condition from the tear-off, so every read of Where.Consecutivo refers to one
		''' condition and adds nothing further to the query.
		''' </summary>
		Public ReadOnly Property Consecutivo() As WhereParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property

		''' <summary>
		''' Same caching as Consecutivo: the first read adds a Fecha condition, and later reads
		''' return that same one.
		''' </summary>
		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing

		''' <summary>
		''' Resets the cached fields and flushes the query's conditions in one step. Otherwise the
		''' cache could point at conditions the query no longer holds, or the query could keep stale
		''' ones.
		''' </summary>
		Public Sub WhereClauseReset()

			_Consecutivo_W = Nothing
			_Fecha_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created on first use and bound to this clause, so its conditions reach the same entity's
		''' query.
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
    ''' Aggregate counterpart of WhereClause. The cached properties add at most one parameter per
    ''' column, and its tear-off adds one per read.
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

		Public ReadOnly Property Consecutivo() As AggregateParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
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

		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing

		''' <summary>
		''' Keeps the cached aggregate fields and the query's aggregate list consistent by clearing
		''' both.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity

#Region "TearOff's"
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			''' <summary>
			''' Each read adds a new aggregate parameter for Consecutivo to the entity's query, so
			''' two reads aggregate the column twice.
			''' </summary>
			Public ReadOnly Property Consecutivo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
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

			Private _clause as AggregateClause
		End Class
#End Region	

    End Class
#End Region	

	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub

    ''' <summary>
    ''' Discards the clause objects before the base flush. Later Where or Aggregate reads then start
    ''' from new, empty caches instead of parameters cached before the flush.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
	

	''' <summary>
	''' A new SqlParameter is built on every read because a SqlParameter instance can sit in only
	''' one command's parameter collection.
	''' </summary>
	Protected class Parameters
		
		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		

	End Class
	
	''' <summary>
	''' Runs the load-all procedure with a Nothing parameter list, so no arguments are sent; returns
	''' the outcome LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean
	
        Dim parms As ListDictionary = Nothing
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_EncuestaSatisfaccionClientesLoadAll]", parms, CommandType.StoredProcedure)
		
	End Function	

	Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean
	
        Dim parms As ListDictionary = New ListDictionary()
		parms.Add(Parameters.Consecutivo, Consecutivo)
		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_EncuestaSatisfaccionClientesLoadByPrimaryKey]", parms, CommandType.StoredProcedure)
		
	End Function	

#Region "Properties" 
	Public Overridable Property Consecutivo As Integer
		
		Get
			Return MyBase.GetInteger(ColumnNames.Consecutivo)
		End Get
		
		Set(ByVal value As Integer)
			MyBase.SetInteger(ColumnNames.Consecutivo, value)
		End Set
		
	End Property

	Public Overridable Property Fecha As DateTime
		
		Get
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		
		Set(ByVal value As DateTime)
			MyBase.SetDateTime(ColumnNames.Fecha, value)
		End Set
		
	End Property

#End Region	

#Region "String Properties" 

	''' <summary>
	''' String form of Consecutivo: a null column reads as an empty string, and assigning an empty
	''' string writes a null.
	''' </summary>
	Public Overridable Property s_Consecutivo As String
		Get
			If Me.IsColumnNull(ColumnNames.Consecutivo) Then
				Return string.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Consecutivo)
			Else
				' For text such as "7", SetIntegerAsString yields the number 7, which is then
				' stored through the Consecutivo property.
				Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' String form of Fecha with the same rule: null reads as "", and "" sets the column null.
	''' </summary>
	Public Overridable Property s_Fecha As String
		Get
			If Me.IsColumnNull(ColumnNames.Fecha) Then
				Return string.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Fecha)
			Else
				' Non-empty text is converted to a DateTime by SetDateTimeAsString, and the result
				' is assigned through Fecha.
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
			End If
		End Set
		
	End Property


#End Region  	

#Region "Where Clause"
    Private _whereClause As WhereClause = Nothing
	
    ''' <summary>
    ''' Lazily creates one WhereClause per entity, kept until FlushData clears it.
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
	''' Lazily creates one AggregateClause per entity, also cleared by FlushData.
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
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_EncuestaSatisfaccionClientesInsert]"
        
		CreateParameters(cmd)

		Dim p As SqlParameter
		' A fresh Parameters.Consecutivo is used only to get the name @Consecutivo for the lookup
		' into the collection CreateParameters filled.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		p.Direction = ParameterDirection.Output
		
		Return cmd

	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_EncuestaSatisfaccionClientesUpdate]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_EncuestaSatisfaccionClientesDelete]"
		
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current


		Return cmd

	End Function	
	
	''' <summary>
	''' Maps each parameter to its column and reads the row's Current version, so edits made since
	''' loading are what get sent.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	Public Class ColumnNames
	
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"

		''' <summary>
		''' Builds the shared lookup on the first call. An unknown column name returns Nothing, as a
		''' Hashtable does for a missing key.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
				
                ht = new Hashtable
				
				ht(Consecutivo) = _EncuestaSatisfaccionClientes.PropertyNames.Consecutivo
				ht(Fecha) = _EncuestaSatisfaccionClientes.PropertyNames.Fecha

			End If
			
			Return ht(columnName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	
	Public Class PropertyNames
	
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"

		''' <summary>
		''' Reverse lookup, built the same way. Here names map to themselves, so "Fecha" gives
		''' "Fecha".
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
            If ht Is Nothing Then
			
				ht = new Hashtable

				ht(Consecutivo) = _EncuestaSatisfaccionClientes.ColumnNames.Consecutivo
				ht(Fecha) = _EncuestaSatisfaccionClientes.ColumnNames.Fecha

			End If
			
			Return ht(propertyName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing
			
	End Class
	
	''' <summary>
	''' The s_-prefixed names of the string properties, for referring to them by name.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"

	End Class
	

End Class
