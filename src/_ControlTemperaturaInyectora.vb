' Maps the ControlTemperaturaInyectora table onto an abstract entity built on SqlClientEntity,
' with six columns exposed as typed properties and as string properties over the base's row
' storage. Reads run through LoadAll or LoadByPrimaryKey, which call stored procedures named after
' the SchemaStoredProcedure prefix. Inserts, updates and deletes are handed to the base as
' stored-procedure commands whose parameters bind to row columns by SourceColumn. The Where and
' Aggregate clauses are created lazily and dropped by FlushData; they push parameters into the
' entity's Query before a query runs. ColumnNames, PropertyNames and Parameters hold the shared
' names and SQL types that tie these parts together.
#Region "Namespaces"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

''' <summary>
''' Declared MustInherit, so only a derived class can be created; its data properties are
''' Overridable so that class can replace them.
''' </summary>
Public MustInherit Class _ControlTemperaturaInyectora
	Inherits SqlClientEntity

	''' <summary>
	''' Query source and mapping name are both set to the same table name, so loading and column
	''' mapping use one source.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "ControlTemperaturaInyectora"
		Me.MappingName = "ControlTemperaturaInyectora"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Keeps one WhereParameter per column, created through TearOff the first time it is read and
    ''' reused afterwards. Reading Where.Fecha twice therefore adds only one Fecha condition to the
    ''' entity's query.
    ''' </summary>
    Public Class WhereClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' One tear-off object per clause is created on first use and shared by all six cached
		''' properties.
		''' </summary>
		Public ReadOnly Property TearOff() As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "TearOff's"
		''' <summary>
		''' Unlike the cached properties of WhereClause, each read here builds a new WhereParameter
		''' and adds it to the query. Reading Fecha twice adds two conditions on Fecha, which allows
		''' more than one condition on the same column.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub

	
			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					' Combines the column name, a fresh SqlParameter carrying the column's type
					' and size, and Equal as the starting operand. It is added to the query before
					' it is returned, so the caller's object and the query's entry are the same
					' instance.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tipo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tipo, Parameters.Tipo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Reviso() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Reviso, Parameters.Reviso, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Aprobo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Aprobo, Parameters.Aprobo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Observaciones() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Observaciones, Parameters.Observaciones, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Link back to the owning clause; through it the tear-off reaches the clause's private
			''' _entity and its Query.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' Cached after the first read, so repeated access returns the same condition object
		''' instead of adding another.
		''' </summary>
		Public ReadOnly Property Consecutivo() As WhereParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property

		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Tipo() As WhereParameter 
			Get
				If _Tipo_W Is Nothing Then
					_Tipo_W = TearOff.Tipo
				End If
				Return _Tipo_W
			End Get
		End Property

		Public ReadOnly Property Reviso() As WhereParameter 
			Get
				If _Reviso_W Is Nothing Then
					_Reviso_W = TearOff.Reviso
				End If
				Return _Reviso_W
			End Get
		End Property

		Public ReadOnly Property Aprobo() As WhereParameter 
			Get
				If _Aprobo_W Is Nothing Then
					_Aprobo_W = TearOff.Aprobo
				End If
				Return _Aprobo_W
			End Get
		End Property

		Public ReadOnly Property Observaciones() As WhereParameter 
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property

		''' <summary>
		''' A field left as Nothing means that column's condition has not been created since
		''' construction or the last reset.
		''' </summary>
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Tipo_W As WhereParameter = Nothing
		Private _Reviso_W As WhereParameter = Nothing
		Private _Aprobo_W As WhereParameter = Nothing
		Private _Observaciones_W As WhereParameter = Nothing

		''' <summary>
		''' Clears the six caches and then flushes the query's where parameters. Without the cache
		''' reset, later reads would return objects no longer in the query, and no condition would
		''' be added again.
		''' </summary>
		Public Sub WhereClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Tipo_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
		_Observaciones_W = Nothing
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class	

	''' <summary>
	''' The clause is bound to this entity through Me and lives until FlushData discards it.
	''' </summary>
	Public ReadOnly Property Where() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If
	
			Return _whereClause
		End Get
	End Property
	
	Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Follows the same pattern as WhereClause, but builds AggregateParameter objects, which take
    ''' no operand, and adds them to the query's aggregate list instead of its where list.
    ''' </summary>
    Public Class AggregateClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		Public ReadOnly Property TearOff() As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "TearOff's"
		''' <summary>
		''' Each read builds and registers a new AggregateParameter, so repeated reads of one column
		''' add repeated aggregates on it.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Consecutivo() As AggregateParameter
				Get
					' The aggregate is registered with the query before it is returned, so later
					' use of the returned object acts on the same instance the query holds.
					Dim aggregate As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
					Me._clause._entity.Query.AddAggregateParameter(aggregate)
					Return aggregate
				End Get
			End Property

			Public ReadOnly Property Fecha() As AggregateParameter
				Get
					Dim aggregate As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddAggregateParameter(aggregate)
					Return aggregate
				End Get
			End Property

			Public ReadOnly Property Tipo() As AggregateParameter
				Get
					Dim aggregate As AggregateParameter = New AggregateParameter(ColumnNames.Tipo, Parameters.Tipo)
					Me._clause._entity.Query.AddAggregateParameter(aggregate)
					Return aggregate
				End Get
			End Property

			Public ReadOnly Property Reviso() As AggregateParameter
				Get
					Dim aggregate As AggregateParameter = New AggregateParameter(ColumnNames.Reviso, Parameters.Reviso)
					Me._clause._entity.Query.AddAggregateParameter(aggregate)
					Return aggregate
				End Get
			End Property

			Public ReadOnly Property Aprobo() As AggregateParameter
				Get
					Dim aggregate As AggregateParameter = New AggregateParameter(ColumnNames.Aprobo, Parameters.Aprobo)
					Me._clause._entity.Query.AddAggregateParameter(aggregate)
					Return aggregate
				End Get
			End Property

			Public ReadOnly Property Observaciones() As AggregateParameter
				Get
					Dim aggregate As AggregateParameter = New AggregateParameter(ColumnNames.Observaciones, Parameters.Observaciones)
					Me._clause._entity.Query.AddAggregateParameter(aggregate)
					Return aggregate
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
		#End Region	
		
		''' <summary>
		''' Cached after the first read, so Aggregate.Consecutivo adds at most one aggregate until
		''' AggregateClauseReset is called.
		''' </summary>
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

		Public ReadOnly Property Tipo() As AggregateParameter
			Get
				If _Tipo_W Is Nothing Then
					_Tipo_W = TearOff.Tipo
				End If
				Return _Tipo_W
			End Get
		End Property

		Public ReadOnly Property Reviso() As AggregateParameter
			Get
				If _Reviso_W Is Nothing Then
					_Reviso_W = TearOff.Reviso
				End If
				Return _Reviso_W
			End Get
		End Property

		Public ReadOnly Property Aprobo() As AggregateParameter
			Get
				If _Aprobo_W Is Nothing Then
					_Aprobo_W = TearOff.Aprobo
				End If
				Return _Aprobo_W
			End Get
		End Property

		Public ReadOnly Property Observaciones() As AggregateParameter
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property

		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Tipo_W As AggregateParameter = Nothing
		Private _Reviso_W As AggregateParameter = Nothing
		Private _Aprobo_W As AggregateParameter = Nothing
		Private _Observaciones_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the caches and flushes the query's aggregate parameters; both steps together keep
		''' the cached properties and the query consistent.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Tipo_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
		_Observaciones_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	

	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If
	
			Return _aggregateClause
		End Get
	End Property
	
	Private _aggregateClause As AggregateClause = Nothing
#End Region	

	Public Overrides  Sub AddNew()
		MyBase.AddNew()
	End Sub
	
	''' <summary>
	''' Both clauses are dropped before the base flush, so the next Where or Aggregate read builds a
	''' new clause with empty caches.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing		
		MyBase.FlushData()
	End Sub
	
	''' <summary>
	''' No parameters are passed (Nothing), and the Boolean result comes straight from LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
		Dim parameters As ListDictionary = Nothing
    	
    	
    	' The bracketed name is the schema prefix plus the procedure name; a prefix of dbo. gives
    	' [dbo.proc_ControlTemperaturaInyectoraLoadAll].
    	Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_ControlTemperaturaInyectoraLoadAll]", parameters, CommandType.StoredProcedure)
	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean
		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_ControlTemperaturaInyectora.Parameters.Consecutivo, Consecutivo)

		
		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_ControlTemperaturaInyectoraLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter on every read. This matters because a SqlParameter
	''' can belong to only one SqlParameterCollection, and these objects are added to commands,
	''' queries and dictionaries. VarChar sizes are 20 for Tipo, Reviso and Aprobo and 4000 for
	''' Observaciones; Int and DateTime take size 0 because their type fixes the size.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Consecutivo() As SqlParameter
			Get
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha() As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Tipo() As SqlParameter
			Get
				Return New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Reviso() As SqlParameter
			Get
				Return New SqlParameter("@Reviso", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Aprobo() As SqlParameter
			Get
				Return New SqlParameter("@Aprobo", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Observaciones() As SqlParameter
			Get
				Return New SqlParameter("@Observaciones", SqlDbType.VarChar, 4000)
			End Get
		End Property
	
	End Class
	#End Region	

	#Region "ColumnNames"
	Public class ColumnNames

		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Tipo As String = "Tipo"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		Public Const Observaciones As String = "Observaciones"

		''' <summary>
		''' Fills a shared Hashtable on the first call, then looks the name up. For example,
		''' ToPropertyName("Tipo") returns PropertyNames.Tipo, which is "Tipo". The six column and
		''' property names are identical, and a name outside them has no entry in the table.
		''' </summary>
		Public Shared Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then

				ht = New Hashtable

				ht(Consecutivo) = _ControlTemperaturaInyectora.PropertyNames.Consecutivo
				ht(Fecha) = _ControlTemperaturaInyectora.PropertyNames.Fecha
				ht(Tipo) = _ControlTemperaturaInyectora.PropertyNames.Tipo
				ht(Reviso) = _ControlTemperaturaInyectora.PropertyNames.Reviso
				ht(Aprobo) = _ControlTemperaturaInyectora.PropertyNames.Aprobo
				ht(Observaciones) = _ControlTemperaturaInyectora.PropertyNames.Observaciones

			End If

			Return CStr(ht(columnName))

		End Function

		Private Shared ht As Hashtable = Nothing
	End Class
	#End Region	

	#Region "PropertyNames"
	Public class PropertyNames

		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Tipo As String = "Tipo"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		Public Const Observaciones As String = "Observaciones"

		''' <summary>
		''' The inverse of ColumnNames.ToPropertyName, built lazily in the same way;
		''' ToColumnName("Fecha") yields ColumnNames.Fecha.
		''' </summary>
		Public Shared Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = New Hashtable

				ht(Consecutivo) = _ControlTemperaturaInyectora.ColumnNames.Consecutivo
				ht(Fecha) = _ControlTemperaturaInyectora.ColumnNames.Fecha
				ht(Tipo) = _ControlTemperaturaInyectora.ColumnNames.Tipo
				ht(Reviso) = _ControlTemperaturaInyectora.ColumnNames.Reviso
				ht(Aprobo) = _ControlTemperaturaInyectora.ColumnNames.Aprobo
				ht(Observaciones) = _ControlTemperaturaInyectora.ColumnNames.Observaciones

			End If

			Return CStr(ht(propertyName))

		End Function

		Private Shared ht As Hashtable = Nothing
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties below, one for each column.
	''' </summary>
	Public class StringPropertyNames

		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"
		Public Const Tipo As String = "s_Tipo"
		Public Const Reviso As String = "s_Reviso"
		Public Const Aprobo As String = "s_Aprobo"
		Public Const Observaciones As String = "s_Observaciones"


	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Each typed property reads and writes the current row through the base accessors, keyed
		''' by its column name.
		''' </summary>
		Public Overridable Property Consecutivo As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Consecutivo, Value)
			End Set
		End Property

		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Tipo As String
			Get
				Return MyBase.GetString(ColumnNames.Tipo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Tipo, Value)
			End Set
		End Property

		Public Overridable Property Reviso As String
			Get
				Return MyBase.GetString(ColumnNames.Reviso)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Reviso, Value)
			End Set
		End Property

		Public Overridable Property Aprobo As String
			Get
				Return MyBase.GetString(ColumnNames.Aprobo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Aprobo, Value)
			End Set
		End Property

		Public Overridable Property Observaciones As String
			Get
				Return MyBase.GetString(ColumnNames.Observaciones)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Observaciones, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' Null and String.Empty stand for each other here: a null column reads as String.Empty,
		''' and other values come back through the base's string conversion.
		''' </summary>
		Public Overridable Property s_Consecutivo As String
			Get
				If Me.IsColumnNull(ColumnNames.Consecutivo) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
				End If
			End Get
			Set(ByVal Value As String)
				' An empty string sets the column to null instead of being converted. For example,
				' s_Consecutivo = "" stores null, and reading s_Consecutivo then returns
				' String.Empty.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else
					Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null and empty-string rule as s_Consecutivo; non-empty text goes through the base's
		''' DateTime string conversion.
		''' </summary>
		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Tipo As String
			Get
				If Me.IsColumnNull(ColumnNames.Tipo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Tipo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Tipo)
				Else
					Me.Tipo = MyBase.SetStringAsString(ColumnNames.Tipo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Reviso As String
			Get
				If Me.IsColumnNull(ColumnNames.Reviso) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Reviso)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Reviso)
				Else
					Me.Reviso = MyBase.SetStringAsString(ColumnNames.Reviso, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Aprobo As String
			Get
				If Me.IsColumnNull(ColumnNames.Aprobo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Aprobo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Aprobo)
				Else
					Me.Aprobo = MyBase.SetStringAsString(ColumnNames.Aprobo, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same rule for Observaciones; its parameter allows up to 4000 VarChar characters.
		''' </summary>
		Public Overridable Property s_Observaciones As String
			Get
				If Me.IsColumnNull(ColumnNames.Observaciones) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Observaciones)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Observaciones)
				Else
					Me.Observaciones = MyBase.SetStringAsString(ColumnNames.Observaciones, Value)
				End If
			End Set
		End Property


	#End Region  	

	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_ControlTemperaturaInyectoraInsert]"
		CreateParameters( cmd )
		' The fresh parameter from Parameters.Consecutivo is used only for its name,
		' "@Consecutivo", to find the instance CreateParameters already added.
		Dim p As SqlParameter = cmd.Parameters(Parameters.Consecutivo.ParameterName )
		p.Direction = ParameterDirection.Output
		
		Return cmd   
  	
	End Function
	
	''' <summary>
	''' Every column, Consecutivo included, is sent as input from the row's current values, so the
	''' procedure gets both the key and the new data.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_ControlTemperaturaInyectoraUpdate]"
		CreateParameters( cmd )
		Return cmd   
		
	End Function	

	''' <summary>
	''' Only the key is bound here, taken from the row's current version; the other columns are not
	''' sent to the delete procedure.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_ControlTemperaturaInyectoraDelete]"
		Dim p As SqlParameter

		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		Return cmd
  	
	End Function	
	
	#Region "Private Methods"
	''' <summary>
	''' Adds one parameter per column in column order, each mapped by SourceColumn to its column and
	''' reading the Current row version. Insert and update share this so their bindings stay
	''' identical.
	''' </summary>
	Private Sub CreateParameters( ByVal cmd As SqlCommand )
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tipo)
		p.SourceColumn = ColumnNames.Tipo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Reviso)
		p.SourceColumn = ColumnNames.Reviso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Aprobo)
		p.SourceColumn = ColumnNames.Aprobo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Observaciones)
		p.SourceColumn = ColumnNames.Observaciones
		p.SourceVersion = DataRowVersion.Current

	End Sub	
	#End Region

End Class
