' An abstract data-access entity for a three-column table (CODIGO, NOMBRE, PORCENTAJE), built on
' the dOOdads SqlClientEntity base. Rows are loaded through stored procedures via LoadFromSql. The
' insert, update and delete command builders bind their parameters to row columns by SourceColumn.
' WhereClause and AggregateClause lazily build parameter objects that register themselves on the
' entity's Query, and FlushData discards both clause objects. Typed properties read and write the
' current row through base getters and setters, while the s_ properties use an empty string for a
' database null.
#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

Public MustInherit Class _TBLRETENCIONICA
	Inherits SqlClientEntity

	''' <summary>
	''' Query source and mapping name are both set to the same table name, so a table rename means
	''' changing both strings.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "TBLRETENCIONICA"
		Me.MappingName = "TBLRETENCIONICA"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Wraps the owning entity; each column property hands out one cached WhereParameter, so
    ''' repeated reads return the same object and register it with the query only once.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Unlike the cached properties of WhereClause, every read here builds a fresh parameter
		''' and adds it to the query, so reading TearOff.CODIGO twice registers two separate
		''' conditions on CODIGO.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property CODIGO() As WhereParameter
				Get
					' The object added to the query is the one returned, so whatever the caller
					' changes on it applies to the registered condition; the operand starts as
					' Equal.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NOMBRE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PORCENTAJE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PORCENTAJE, Parameters.PORCENTAJE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' The first read creates the parameter through TearOff and caches it in _CODIGO_W; later
		''' reads return that instance without adding another condition.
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

		Public ReadOnly Property PORCENTAJE() As WhereParameter 
			Get
				If _PORCENTAJE_W Is Nothing Then
					_PORCENTAJE_W = TearOff.PORCENTAJE
				End If
				Return _PORCENTAJE_W
			End Get
		End Property

		Private _CODIGO_W As WhereParameter = Nothing
		Private _NOMBRE_W As WhereParameter = Nothing
		Private _PORCENTAJE_W As WhereParameter = Nothing

		''' <summary>
		''' Both steps are needed: clearing only the cache would leave old conditions in the query,
		''' and flushing only the query would leave cached parameters that later reads return
		''' without re-registering them.
		''' </summary>
		Public Sub WhereClauseReset()

			_CODIGO_W = Nothing
			_NOMBRE_W = Nothing
			_PORCENTAJE_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
				
		''' <summary>
		''' Created on first use; one tear-off per clause, sharing this clause's entity.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property		
	
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
	End Class
#End Region

	''' <summary>
	''' No parameters are passed; the procedure name is bracketed with the schema prefix, e.g. a
	''' prefix of "dbo." gives "[dbo.proc_TBLRETENCIONICALoadAll]". The Boolean comes straight from
	''' LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim params As ListDictionary = Nothing
		
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLRETENCIONICALoadAll]", params, CommandType.StoredProcedure)
		
	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

		Dim params As ListDictionary = New ListDictionary()
		params.Add(_TBLRETENCIONICA.Parameters.CODIGO, CODIGO)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLRETENCIONICALoadByPrimaryKey]", params, CommandType.StoredProcedure)

	End Function

	''' <summary>
	''' Only delegates to the base; kept as an overridable hook for subclasses.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()

	End Sub

	''' <summary>
	''' The clause objects are dropped before the base flush so the next read of Where or Aggregate
	''' builds new clauses instead of returning ones that still hold cached parameters from an
	''' earlier query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	Private _whereClause As WhereClause = Nothing
	Public ReadOnly Property Where() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = new WhereClause(Me)
			End If
	
			Return _whereClause
		End Get
	End Property
	
	Private _aggregateClause As AggregateClause = Nothing
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If
	
			Return _aggregateClause
		End Get
	End Property	

    ''' <summary>
    ''' Mirrors WhereClause: same lazy caching per column and same tear-off, but its parameters
    ''' carry no operand and go to the query's aggregate list.
    ''' </summary>
    Public Class AggregateClause

#Region "TearOff's"
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		''' <summary>
		''' Each read adds a new aggregate parameter to the query, so repeated reads add duplicates.
		''' </summary>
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

		Public ReadOnly Property PORCENTAJE() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PORCENTAJE, Parameters.PORCENTAJE)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			Private _clause as AggregateClause
		End Class
		#End Region	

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

		Public ReadOnly Property PORCENTAJE() As AggregateParameter 
			Get
				If _PORCENTAJE_W Is Nothing Then
					_PORCENTAJE_W = TearOff.PORCENTAJE
				End If
				Return _PORCENTAJE_W
			End Get
		End Property

		Private _CODIGO_W As AggregateParameter = Nothing
		Private _NOMBRE_W As AggregateParameter = Nothing
		Private _PORCENTAJE_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached parameters and flushes the query's aggregate list together, for the
		''' same reason as WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_PORCENTAJE_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
				
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property
		
	
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
	End Class	

	
	''' <summary>
	''' Insert and update share CreateParameters, so both procedures must accept the same three
	''' parameters; each call builds a new command with its own parameter objects.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLRETENCIONICAInsert]" 

        CreateParameters(cmd)
	
		Return (cmd)
	
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLRETENCIONICAUpdate]" 

        CreateParameters(cmd)
	
		Return (cmd)
	
	End Function	
	
	''' <summary>
	''' Delete identifies the row by CODIGO alone, taken from the row's current version.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLRETENCIONICADelete]" 

		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO 
		p.SourceVersion = DataRowVersion.Current

		
		Return (cmd)
	
	End Function	
	
	''' <summary>
	''' Each parameter pulls its value from the same-named column of the row being saved, using the
	''' current row version.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PORCENTAJE)
		p.SourceColumn = ColumnNames.PORCENTAJE
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
    ''' <summary>
    ''' Every property read returns a new SqlParameter, so no parameter instance is ever shared
    ''' between two commands. The sizes are 3 and 30 characters for the VarChar columns; the decimal
    ''' is given size 0.
    ''' </summary>
    Protected class Parameters 

		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				Return new SqlParameter("@CODIGO", SqlDbType.VarChar, 3)
			End Get
		End Property

		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return new SqlParameter("@NOMBRE", SqlDbType.VarChar, 30)
			End Get
		End Property

		Public Shared ReadOnly Property PORCENTAJE As SqlParameter
			Get
				Return new SqlParameter("@PORCENTAJE", SqlDbType.Decimal, 0)
			End Get
		End Property


	End Class
	
#Region "ColumnNames"
	Public class ColumnNames
	
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const PORCENTAJE As String = "PORCENTAJE"

		''' <summary>
		''' Builds the shared Hashtable on the first call only; a name not in the map yields
		''' Nothing. Column and property names are identical here, so the mapping returns its input
		''' for the three known names.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
				
				ht = new Hashtable
						
				ht(CODIGO) = _TBLRETENCIONICA.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLRETENCIONICA.PropertyNames.NOMBRE
				ht(PORCENTAJE) = _TBLRETENCIONICA.PropertyNames.PORCENTAJE

			End If			
			
			Return CType(ht(columnName),String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	#End Region	
	
#Region "PropertyNames"
	Public class PropertyNames
	
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const PORCENTAJE As String = "PORCENTAJE"

		''' <summary>
		''' Reverse of ToPropertyName, with its own lazily built table; unknown names also yield
		''' Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
			If ht Is Nothing Then
				
				ht = new Hashtable
						
				ht(CODIGO) = _TBLRETENCIONICA.ColumnNames.CODIGO 		
				ht(NOMBRE) = _TBLRETENCIONICA.ColumnNames.NOMBRE 		
				ht(PORCENTAJE) = _TBLRETENCIONICA.ColumnNames.PORCENTAJE 		

			End If			
			
			Return CType(ht(propertyName),String)

			
		End Function
		
		Shared Private ht As Hashtable = Nothing				
		
	End Class
	#End Region	
	
#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, each being the column name prefixed with "s_".
	''' </summary>
	Public class StringPropertyNames
	
		Public Const CODIGO As String = "s_CODIGO"
		Public Const NOMBRE As String = "s_NOMBRE"
		Public Const PORCENTAJE As String = "s_PORCENTAJE"

		
	End Class
	#End Region		
	
	''' <summary>
	''' Reads and writes the CODIGO column of the current row through the base typed accessors.
	''' </summary>
	Public Overridable Property CODIGO As String
		Get
			Return MyBase.GetString(ColumnNames.CODIGO)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.CODIGO, Value)
		End Set
	End Property

	Public Overridable Property NOMBRE As String
		Get
			Return MyBase.GetString(ColumnNames.NOMBRE)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.NOMBRE, Value)
		End Set
	End Property

	Public Overridable Property PORCENTAJE As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PORCENTAJE)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PORCENTAJE, Value)
		End Set
	End Property


	''' <summary>
	''' A null column reads as an empty string, and assigning an empty string writes a database
	''' null. Any other value goes through SetStringAsString and is then stored via the overridable
	''' CODIGO property, so a subclass override of CODIGO also sees this write.
	''' </summary>
	Public Overridable Property s_CODIGO As String
		Get
			If Me.IsColumnNull(ColumnNames.CODIGO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CODIGO)
			End If
		End Get
		Set(ByVal Value As String)
            If String.Empty = value Then
                MyBase.SetColumnNull(ColumnNames.CODIGO)
            Else
                Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, Value)
            End If
		End Set
	End Property

	Public Overridable Property s_NOMBRE As String
		Get
			If Me.IsColumnNull(ColumnNames.NOMBRE) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.NOMBRE)
			End If
		End Get
		Set(ByVal Value As String)
            If String.Empty = value Then
                MyBase.SetColumnNull(ColumnNames.NOMBRE)
            Else
                Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
            End If
		End Set
	End Property

	''' <summary>
	''' Same pattern for the decimal: assigning "" nulls the column, while a non-empty string is
	''' converted by SetDecimalAsString and the resulting Decimal is stored through the PORCENTAJE
	''' property.
	''' </summary>
	Public Overridable Property s_PORCENTAJE As String
		Get
			If Me.IsColumnNull(ColumnNames.PORCENTAJE) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PORCENTAJE)
			End If
		End Get
		Set(ByVal Value As String)
            If String.Empty = value Then
                MyBase.SetColumnNull(ColumnNames.PORCENTAJE)
            Else
                Me.PORCENTAJE = MyBase.SetDecimalAsString(ColumnNames.PORCENTAJE, Value)
            End If
		End Set
	End Property

End Class
