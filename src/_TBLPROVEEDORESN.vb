Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Supplier table: key NIT and name RAZONSOCIAL, typed as in TBLCLIENTESN (the Nit of the purchase documents).
''' </summary>
Public MustInherit Class _TBLPROVEEDORESN
    Inherits SqlClientEntity

	''' <summary>
	''' Query source and mapping name both point at the same table, so dynamic queries and saved
	''' rows go to TBLPROVEEDORESN.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "TBLPROVEEDORESN"
		Me.MappingName = "TBLPROVEEDORESN"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions on the owning entity's query; each condition is registered the
    ''' moment its property is read, not when the query later runs.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


			Public ReadOnly Property NIT() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NIT, Parameters.NIT)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RAZONSOCIAL() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RAZONSOCIAL, Parameters.RAZONSOCIAL)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' Fetched from TearOff only on first read and cached, so repeated reads return the same
		''' parameter and add just one NIT condition until WhereClauseReset clears the cache; use
		''' TearOff directly to filter on NIT more than once.
		''' </summary>
		Public ReadOnly Property NIT() As WhereParameter 
			Get
				If _NIT_W Is Nothing Then
					_NIT_W = TearOff.NIT
				End If
				Return _NIT_W
			End Get
		End Property

		Public ReadOnly Property RAZONSOCIAL() As WhereParameter 
			Get
				If _RAZONSOCIAL_W Is Nothing Then
					_RAZONSOCIAL_W = TearOff.RAZONSOCIAL
				End If
				Return _RAZONSOCIAL_W
			End Get
		End Property

		Private _NIT_W As WhereParameter = Nothing
		Private _RAZONSOCIAL_W As WhereParameter = Nothing

		''' <summary>
		''' Clearing the cached parameters together with flushing the query's where list keeps the
		''' two in step; otherwise the next read would return a parameter that is no longer part of
		''' the query, and setting its value would change nothing.
		''' </summary>
		Public Sub WhereClauseReset()

			_NIT_W = Nothing
			_RAZONSOCIAL_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created once per clause and reused, so all tear-off parameters register on this clause's
		''' entity.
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
    ''' Same pattern as WhereClause, but the parameters go to the query's aggregate list instead of
    ''' its filter list.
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

		''' <summary>
		''' Cached on first read like the where-clause properties, so only one NIT aggregate is
		''' added through this path until AggregateClauseReset.
		''' </summary>
		Public ReadOnly Property NIT() As AggregateParameter 
			Get
				If _NIT_W Is Nothing Then
					_NIT_W = TearOff.NIT
				End If
				Return _NIT_W
			End Get
		End Property

		Public ReadOnly Property RAZONSOCIAL() As AggregateParameter 
			Get
				If _RAZONSOCIAL_W Is Nothing Then
					_RAZONSOCIAL_W = TearOff.RAZONSOCIAL
				End If
				Return _RAZONSOCIAL_W
			End Get
		End Property

		Private _NIT_W As AggregateParameter = Nothing
		Private _RAZONSOCIAL_W As AggregateParameter = Nothing

		''' <summary>
		''' Drops the cached aggregate parameters and flushes the query's aggregate list together,
		''' so later reads register fresh parameters.
		''' </summary>
		Public Sub AggregateClauseReset()

		_NIT_W = Nothing
		_RAZONSOCIAL_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity

#Region "TearOff's"
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			''' <summary>
			''' Each read builds a new aggregate parameter for NIT and registers it on the query
			''' immediately, so every access adds another aggregate.
			''' </summary>
			Public ReadOnly Property NIT() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NIT, Parameters.NIT)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RAZONSOCIAL() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RAZONSOCIAL, Parameters.RAZONSOCIAL)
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
    ''' Both clause objects are dropped before the base flush, so the next Where or Aggregate access
    ''' builds new clauses with empty caches instead of returning parameters left from earlier data.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
	

	''' <summary>
	''' Each property returns a new SqlParameter on every call, so no parameter instance is shared
	''' between commands; the VarChar sizes are 20 for NIT and 60 for RAZONSOCIAL.
	''' </summary>
	Protected class Parameters
		
		Public Shared ReadOnly Property NIT As SqlParameter
			Get
				Return New SqlParameter("@NIT", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property RAZONSOCIAL As SqlParameter
			Get
				Return New SqlParameter("@RAZONSOCIAL", SqlDbType.VarChar, 60)
			End Get
		End Property
		

	End Class
	
	''' <summary>
	''' Passes no parameters; the procedure name gets the SchemaStoredProcedure prefix inside
	''' brackets, and the Boolean result comes straight from the base LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
	
        Dim parms As ListDictionary = Nothing
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLPROVEEDORESNLoadAll]", parms, CommandType.StoredProcedure)
		
	End Function	

	Public Overridable Function LoadByPrimaryKey(ByVal NIT As String) As Boolean
	
        Dim parms As ListDictionary = New ListDictionary()
		parms.Add(Parameters.NIT, NIT)
		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLPROVEEDORESNLoadByPrimaryKey]", parms, CommandType.StoredProcedure)
		
	End Function	

#Region "Properties" 
	''' <summary>
	''' Typed access goes through the base column getters and setters, keyed by the column-name
	''' constants.
	''' </summary>
	Public Overridable Property NIT As String
		
		Get
			Return MyBase.GetString(ColumnNames.NIT)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.NIT, value)
		End Set
		
	End Property

	Public Overridable Property RAZONSOCIAL As String
		
		Get
			Return MyBase.GetString(ColumnNames.RAZONSOCIAL)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.RAZONSOCIAL, value)
		End Set
		
	End Property

#End Region	

#Region "String Properties" 

	''' <summary>
	''' Null maps to an empty string on read, and an empty string maps back to null on write, so an
	''' empty NIT cannot be stored through this property; other values pass through
	''' SetStringAsString and then the typed NIT setter.
	''' </summary>
	Public Overridable Property s_NIT As String
		Get
			If Me.IsColumnNull(ColumnNames.NIT) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.NIT)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.NIT)
			Else
				Me.NIT = MyBase.SetStringAsString(ColumnNames.NIT, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' Same null/empty-string mapping as s_NIT, applied to RAZONSOCIAL.
	''' </summary>
	Public Overridable Property s_RAZONSOCIAL As String
		Get
			If Me.IsColumnNull(ColumnNames.RAZONSOCIAL) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.RAZONSOCIAL)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.RAZONSOCIAL)
			Else
				Me.RAZONSOCIAL = MyBase.SetStringAsString(ColumnNames.RAZONSOCIAL, Value)
			End If
		End Set
		
	End Property


#End Region  	

#Region "Where Clause"
    Private _whereClause As WhereClause = Nothing
	
    ''' <summary>
    ''' Created on first access and kept until FlushData, so conditions added across several calls
    ''' accumulate on the same clause.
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

	''' <summary>
	''' Insert and update share CreateParameters, so both procedures receive the current values of
	''' both columns.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPROVEEDORESNInsert]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPROVEEDORESNUpdate]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	''' <summary>
	''' Delete sends only the NIT key, taken from the row's current version.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPROVEEDORESNDelete]"
		
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.NIT)
		p.SourceColumn = ColumnNames.NIT
		p.SourceVersion = DataRowVersion.Current


		Return cmd

	End Function	
	
	''' <summary>
	''' SourceColumn binds each parameter to its DataTable column, so the adapter fills in the
	''' values row by row when saving; order is NIT, then RAZONSOCIAL.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.NIT)
		p.SourceColumn = ColumnNames.NIT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RAZONSOCIAL)
		p.SourceColumn = ColumnNames.RAZONSOCIAL
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	''' <summary>
	''' Column names and property names are identical strings here, so both lookup tables map each
	''' name to itself.
	''' </summary>
	Public Class ColumnNames
	
		Public Const NIT As String = "NIT"
		Public Const RAZONSOCIAL As String = "RAZONSOCIAL"

		''' <summary>
		''' The Hashtable is built on first call and kept in a shared field; a name that is not a
		''' known column returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
				
                ht = new Hashtable
				
				ht(NIT) = _TBLPROVEEDORESN.PropertyNames.NIT
				ht(RAZONSOCIAL) = _TBLPROVEEDORESN.PropertyNames.RAZONSOCIAL

			End If
			
			Return ht(columnName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	
	Public Class PropertyNames
	
		Public Const NIT As String = "NIT"
		Public Const RAZONSOCIAL As String = "RAZONSOCIAL"

		''' <summary>
		''' Mirror of ToPropertyName; an unknown property name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
            If ht Is Nothing Then
			
				ht = new Hashtable

				ht(NIT) = _TBLPROVEEDORESN.ColumnNames.NIT
				ht(RAZONSOCIAL) = _TBLPROVEEDORESN.ColumnNames.RAZONSOCIAL

			End If
			
			Return ht(propertyName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing
			
	End Class
	
	''' <summary>
	''' Names of the s_ string-typed properties, for code that addresses them by name.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const NIT As String = "s_NIT"
		Public Const RAZONSOCIAL As String = "s_RAZONSOCIAL"

	End Class
	

End Class
