' Maps the TBLZONAS table and its three string columns, CODIGO, NOMBRE and CODIGOLOCALIDAD, onto a
' dOOdads SqlClientEntity. Rows are loaded through LoadAll or LoadByPrimaryKey and read and
' written through typed and s_ properties. They are saved through stored procedures whose commands
' the base class gets from the Get...Command overrides. Filters and aggregates are built through
' Where and Aggregate. Those create clause objects on first use, and each clause adds parameters
' to the entity's shared Query. Resetting a clause or calling FlushData is what clears the
' parameters that have built up.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

Public MustInherit Class _TBLZONAS
    Inherits SqlClientEntity

	''' <summary>
	''' The query source and the mapping name both use the table name TBLZONAS.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "TBLZONAS"
		Me.MappingName = "TBLZONAS"
	End Sub

#Region "Where Clause"
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' This type has no per-column cache. Each property read creates a WhereParameter and
        ''' appends it to the Query, so two reads of CODIGOLOCALIDAD give two independent conditions
        ''' on that column.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
			Public ReadOnly Property CODIGO() As WhereParameter
				Get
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

			Public ReadOnly Property CODIGOLOCALIDAD() As WhereParameter
				Get
					' Each condition gets its own SqlParameter, sized 8, from
					' Parameters.CODIGOLOCALIDAD, because that property builds a new one on every
					' read.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGOLOCALIDAD, Parameters.CODIGOLOCALIDAD)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' The first read creates the parameter through the tear-off and stores it. Later reads
		''' return that stored object, so the Query holds one CODIGO condition no matter how often
		''' this is read.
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

		''' <summary>
		''' The same cache-once pattern is used for the CODIGOLOCALIDAD condition; it lasts until
		''' WhereClauseReset or until FlushData drops the clause.
		''' </summary>
		Public ReadOnly Property CODIGOLOCALIDAD() As WhereParameter 
			Get
				If _CODIGOLOCALIDAD_W Is Nothing Then
					_CODIGOLOCALIDAD_W = TearOff.CODIGOLOCALIDAD
				End If
				Return _CODIGOLOCALIDAD_W
			End Get
		End Property

		Private _CODIGO_W As WhereParameter = Nothing
		Private _NOMBRE_W As WhereParameter = Nothing
		Private _CODIGOLOCALIDAD_W As WhereParameter = Nothing

		''' <summary>
		''' All three cached fields must be cleared along with the flush. A field left set would
		''' hand back a parameter the Query no longer holds, and that condition would quietly vanish
		''' from the next load.
		''' </summary>
		Public Sub WhereClauseReset()

			_CODIGO_W = Nothing
			_NOMBRE_W = Nothing
			_CODIGOLOCALIDAD_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' The tear-off is created once per clause and shares that clause's entity.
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
    ''' Has the same structure as WhereClause, but its parameters go to the Query's aggregate list
    ''' through AddAggregateParameter.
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

		Public ReadOnly Property CODIGOLOCALIDAD() As AggregateParameter 
			Get
				If _CODIGOLOCALIDAD_W Is Nothing Then
					_CODIGOLOCALIDAD_W = TearOff.CODIGOLOCALIDAD
				End If
				Return _CODIGOLOCALIDAD_W
			End Get
		End Property

		Private _CODIGO_W As AggregateParameter = Nothing
		Private _NOMBRE_W As AggregateParameter = Nothing
		Private _CODIGOLOCALIDAD_W As AggregateParameter = Nothing

		''' <summary>
		''' Every new cached field must be added here too; otherwise it survives the flush and is
		''' not re-added on the next read.
		''' </summary>
		Public Sub AggregateClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_CODIGOLOCALIDAD_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity

#Region "TearOff's"
		''' <summary>
		''' Each read here appends a new aggregate parameter, so repeated reads of one column give
		''' several aggregate entries.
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

			Public ReadOnly Property CODIGOLOCALIDAD() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGOLOCALIDAD, Parameters.CODIGOLOCALIDAD)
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
    ''' The clause objects are discarded first, so the next Where or Aggregate call starts with
    ''' empty caches. The base class then clears the loaded data.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
	

	''' <summary>
	''' Each property builds a new SqlParameter on every call. The sizes cap what SqlClient sends
	''' for each value: CODIGO is cut to 3 characters, so "ABCD" is sent as "ABC", NOMBRE to 30 and
	''' CODIGOLOCALIDAD to 8.
	''' </summary>
	Protected class Parameters
		
		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property CODIGOLOCALIDAD As SqlParameter
			Get
				Return New SqlParameter("@CODIGOLOCALIDAD", SqlDbType.VarChar, 8)
			End Get
		End Property
		

	End Class
	
	''' <summary>
	''' Passes a null parameter list, since the LoadAll procedure takes no arguments. The Boolean
	''' result comes straight from LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
	
        Dim parms As ListDictionary = Nothing
        Return MyBase.LoadFromSql("[" + SchemaStoredProcedure + "proc_TBLZONASLoadAll]", parms)
		
	End Function	

	Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean
	
        Dim parms As ListDictionary = New ListDictionary()
		parms.Add(Parameters.CODIGO, CODIGO)            
		
        Return MyBase.LoadFromSql("[" + SchemaStoredProcedure + "proc_TBLZONASLoadByPrimaryKey]", parms)
		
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
    ''' <summary>
    ''' Reads and writes the CODIGOLOCALIDAD column of the current row through the base class's
    ''' string accessors.
    ''' </summary>
    Public Overridable Property CODIGOLOCALIDAD As String
		
		Get
			Return MyBase.GetString(ColumnNames.CODIGOLOCALIDAD)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.CODIGOLOCALIDAD, value)
		End Set
		
	End Property

#End Region	

#Region "String Properties" 

	''' <summary>
	''' A null column reads as an empty string, and writing an empty string stores null. With VB's
	''' =, Nothing compares equal to String.Empty, so Nothing also nulls the column.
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

	''' <summary>
	''' The same null and empty-string mapping applies to CODIGOLOCALIDAD, so an empty string can
	''' never be stored in that column through this property.
	''' </summary>
	Public Overridable Property s_CODIGOLOCALIDAD As String
		Get
			If Me.IsColumnNull(ColumnNames.CODIGOLOCALIDAD) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CODIGOLOCALIDAD)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CODIGOLOCALIDAD)
			Else
				Me.CODIGOLOCALIDAD = MyBase.SetStringAsString(ColumnNames.CODIGOLOCALIDAD, Value)
			End If
		End Set
		
	End Property


#End Region  	

#Region "Where Clause"
    Private _whereClause As WhereClause = Nothing
	
    ''' <summary>
    ''' The clause is created on first access and kept until FlushData drops it.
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
		cmd.CommandText = "[" + SchemaStoredProcedure + "proc_TBLZONASInsert]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + SchemaStoredProcedure + "proc_TBLZONASUpdate]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	''' <summary>
	''' Only the key is bound here. NOMBRE and CODIGOLOCALIDAD are not sent to the delete procedure.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + SchemaStoredProcedure + "proc_TBLZONASDelete]"
		
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current


		Return cmd

	End Function	
	
	''' <summary>
	''' Each parameter's SourceColumn names the DataTable column its value is read from for each
	''' changed row, using the row's Current version. The order and names must match what the insert
	''' and update procedures declare.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CODIGOLOCALIDAD)
		p.SourceColumn = ColumnNames.CODIGOLOCALIDAD
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	Public Class ColumnNames
	
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const CODIGOLOCALIDAD As String = "CODIGOLOCALIDAD"


		''' <summary>
		''' The shared Hashtable is filled on the first call and reused afterwards. A column name
		''' outside the three keys returns Nothing. Column and property names are identical here, so
		''' a known name maps to itself.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
				
                ht = new Hashtable
				
				ht(CODIGO) = _TBLZONAS.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLZONAS.PropertyNames.NOMBRE
				ht(CODIGOLOCALIDAD) = _TBLZONAS.PropertyNames.CODIGOLOCALIDAD

			End If
			
			Return ht(columnName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	
	Public Class PropertyNames
	
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const CODIGOLOCALIDAD As String = "CODIGOLOCALIDAD"

		''' <summary>
		''' This is the reverse of ColumnNames.ToPropertyName, with its own lazily built shared
		''' table; an unknown property name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
            If ht Is Nothing Then
			
				ht = new Hashtable

				ht(CODIGO) = _TBLZONAS.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLZONAS.ColumnNames.NOMBRE
				ht(CODIGOLOCALIDAD) = _TBLZONAS.ColumnNames.CODIGOLOCALIDAD

			End If
			
			Return ht(propertyName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing
			
	End Class
	
	''' <summary>
	''' These hold the names of the s_ string properties, for binding or lookup by name.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const CODIGO As String = "s_CODIGO"
		Public Const NOMBRE As String = "s_NOMBRE"
		Public Const CODIGOLOCALIDAD As String = "s_CODIGOLOCALIDAD"

	End Class
	

End Class
