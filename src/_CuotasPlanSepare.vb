Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Identity key Id and Numero, the key of PlanSepare, as DetallesPlanCredito carries PlanCredito's Numero.
''' </summary>
Public MustInherit Class _CuotasPlanSepare
    Inherits SqlClientEntity

	''' <summary>
	''' Both the dynamic Query source and the mapping name of the loaded rows are CuotasPlanSepare.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "CuotasPlanSepare"
		Me.MappingName = "CuotasPlanSepare"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Per-column cached conditions for one entity; a condition is registered on the entity's Query
    ''' as soon as it is created, not when Load runs.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Each read of these properties builds and registers a fresh parameter, which is how two
        ''' conditions on the same column, Numero for example, can be combined.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


			Public ReadOnly Property Id() As WhereParameter
				Get
					' Pairs the Id column with a new @Id parameter; AddWhereParemeter on the next
					' line puts the condition into the entity's query.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' Created and registered on first read, then returned as is, so setting Value and Operator
		''' on Where.Id in two statements builds one condition, not two.
		''' </summary>
		Public ReadOnly Property Id() As WhereParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Numero() As WhereParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Private _Id_W As WhereParameter = Nothing
		Private _Numero_W As WhereParameter = Nothing

		''' <summary>
		''' Clearing only the Query would leave these fields pointing at unregistered parameters
		''' that later reads would return without adding again, so both are reset together.
		''' </summary>
		Public Sub WhereClauseReset()

			_Id_W = Nothing
			_Numero_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity that owns the Query; both tear-off classes reach it through the clause.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' One tear-off per clause, created on first use; its properties still add a new parameter
		''' on every read.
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
    ''' The aggregate counterpart of WhereClause, with the same caching, tear-off and reset scheme.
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

		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Private _Id_W As AggregateParameter = Nothing
		Private _Numero_W As AggregateParameter = Nothing

		''' <summary>
		''' Resets the cached aggregate entries and the Query's aggregate parameters together, for
		''' the same reason as the where reset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity

#Region "TearOff's"
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Id() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numero() As AggregateParameter
				Get
					' Every read adds another aggregate parameter on Numero to the entity's Query.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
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
    ''' Forgets the cached clauses before the base flush, so later Where or Aggregate use begins
    ''' with empty caches.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
	

	''' <summary>
	''' A new SqlParameter per read, since ADO.NET allows a parameter object in only one
	''' SqlParameterCollection at a time.
	''' </summary>
	Protected class Parameters
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Numero is passed as VarChar with a declared size of 20.
				Return New SqlParameter("@Numero", SqlDbType.VarChar, 20)
			End Get
		End Property
		

	End Class
	
	''' <summary>
	''' No arguments, so Nothing goes to LoadFromSql; the procedure name is SchemaStoredProcedure
	''' plus the name, wrapped in brackets.
	''' </summary>
	Public Function LoadAll() As Boolean
	
        Dim parms As ListDictionary = Nothing
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_CuotasPlanSepareLoadAll]", parms, CommandType.StoredProcedure)
		
	End Function	

	''' <summary>
	''' Looks a row up by Id alone; Numero is not part of the key, so it is not passed.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean
	
        Dim parms As ListDictionary = New ListDictionary()
		parms.Add(Parameters.Id, Id)
		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_CuotasPlanSepareLoadByPrimaryKey]", parms, CommandType.StoredProcedure)
		
	End Function	

#Region "Properties" 
	Public Overridable Property Id As Integer
		
		Get
			Return MyBase.GetInteger(ColumnNames.Id)
		End Get
		
		Set(ByVal value As Integer)
			MyBase.SetInteger(ColumnNames.Id, value)
		End Set
		
	End Property

	''' <summary>
	''' Reads and writes the current row's Numero column through the base string accessors.
	''' </summary>
	Public Overridable Property Numero As String
		
		Get
			Return MyBase.GetString(ColumnNames.Numero)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.Numero, value)
		End Set
		
	End Property

#End Region	

#Region "String Properties" 

	''' <summary>
	''' "" and null stand for each other: a null Id reads as "", and assigning "" or Nothing (VB's =
	''' counts Nothing as "") sets the column null.
	''' </summary>
	Public Overridable Property s_Id As String
		Get
			If Me.IsColumnNull(ColumnNames.Id) Then
				Return string.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Id)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Id)
			Else
				' Converted by SetIntegerAsString and stored through the Overridable Id property,
				' so an override of Id sees text-set values too.
				Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' Because "" means null here, an empty Numero cannot be stored through s_Numero; assigning ""
	''' leaves the column null.
	''' </summary>
	Public Overridable Property s_Numero As String
		Get
			If Me.IsColumnNull(ColumnNames.Numero) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Numero)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Numero)
			Else
				Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
			End If
		End Set
		
	End Property


#End Region  	

#Region "Where Clause"
    Private _whereClause As WhereClause = Nothing
	
    ''' <summary>
    ''' Created on first use and kept until FlushData, so conditions added in separate statements
    ''' share one clause.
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
	''' The insert shares the update's parameters, except that Id becomes an output, so the Id the
	''' procedure returns is written back into the new row through the parameter's SourceColumn.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CuotasPlanSepareInsert]"
        
		CreateParameters(cmd)

		Dim p As SqlParameter
		' Found by name because Parameters.Id returns a new object, not the one already in cmd.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output
		
		Return cmd

	End Function
	
	''' <summary>
	''' The update procedure receives both Id and Numero from each row's current values.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CuotasPlanSepareUpdate]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	''' <summary>
	''' Binds only Id, so the delete procedure finds the row by its key alone.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CuotasPlanSepareDelete]"
		
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current


		Return cmd

	End Function	
	
	''' <summary>
	''' SourceColumn and the Current version tie each parameter to a column, so at save time every
	''' row passes its own Id and Numero.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	''' <summary>
	''' ToPropertyName builds a Hashtable on its first call and reuses it; an unknown column name
	''' gives Nothing, and the two known names map to equal property names.
	''' </summary>
	Public Class ColumnNames
	
		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"

		Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
				
                ht = new Hashtable
				
				ht(Id) = _CuotasPlanSepare.PropertyNames.Id
				ht(Numero) = _CuotasPlanSepare.PropertyNames.Numero

			End If
			
			Return ht(columnName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	
	''' <summary>
	''' Maps property names back to column names, filled lazily in the same way.
	''' </summary>
	Public Class PropertyNames
	
		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"

		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
            If ht Is Nothing Then
			
				ht = new Hashtable

				ht(Id) = _CuotasPlanSepare.ColumnNames.Id
				ht(Numero) = _CuotasPlanSepare.ColumnNames.Numero

			End If
			
			Return ht(propertyName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing
			
	End Class
	
	''' <summary>
	''' Names of the s_Id and s_Numero text properties.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const Id As String = "s_Id"
		Public Const Numero As String = "s_Numero"

	End Class
	

End Class
