' A MustInherit entity base for the TBLGRUPOS table, built on the dOOdads SqlClientEntity. It
' loads rows through stored procedures whose names are the SchemaStoredProcedure text plus a fixed
' suffix. Each of the six columns is exposed as a typed property and as a string property. Insert,
' update and delete commands have parameters bound to data columns by name. The Where and
' Aggregate properties lazily create clause objects that append parameters to the entity's Query,
' and FlushData drops both clause objects so the next access starts from a new one.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

Public MustInherit Class _TBLGRUPOS
	Inherits SqlClientEntity
	
	Public Sub New() 
		' QuerySource and MappingName both name the same table; a derived class's constructor runs
		' after this one, so it can replace either value.
		Me.QuerySource = "TBLGRUPOS"
		Me.MappingName = "TBLGRUPOS"
	End Sub


	'=================================================================
	'  	Public Overrides Sub AddNew()
	'=================================================================
	Public Overrides Sub AddNew()
		' No column defaults are set after the base adds the row, so a new row keeps whatever the
		' base gives each column until a property setter writes it.
		MyBase.AddNew()
				
	End Sub
	
	Public Overrides Sub FlushData()
		' The cached clause objects are cleared before the base flush. Without this, the next
		' Where or Aggregate read would hand back a clause whose cached parameters were built
		' against the flushed query state.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	
	'=================================================================
	'  	Public Function LoadAll() As Boolean
	'=================================================================
	'  Loads all of the records in the database, and sets the currentRow to the first row
	'=================================================================
	Public Function LoadAll() As Boolean
	

    	' The LoadAll procedure is called with no arguments, so Nothing is passed in place of a
    	' dictionary.
    	Dim parameters As ListDictionary = Nothing
    	

    	
		' The schema text is joined straight to the procedure name with no separator added here,
		' so SchemaStoredProcedure must carry any separator itself. The Boolean from LoadFromSql
		' is returned unchanged.
		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_TBLGRUPOSLoadAll]", parameters, CommandType.StoredProcedure)
		
	End Function

	'=================================================================
	' Public Overridable Function LoadByPrimaryKey()  As Boolean
	'=================================================================
	'  Loads a single row of via the primary key
	'=================================================================
	Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The key of this dictionary entry is a fresh VarChar(6) parameter named @CODIGO, and its
		' value is the caller's code string.
		parameters.Add(_TBLGRUPOS.Parameters.CODIGO, CODIGO)

		
		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_TBLGRUPOSLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property here builds a new SqlParameter on each read, so no two commands ever share a
	''' parameter instance. The sizes mirror the varchar lengths of the columns.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property TARIFAIVA As SqlParameter
			Get
				Return New SqlParameter("@TARIFAIVA", SqlDbType.VarChar, 1)
			End Get
		End Property
		
		Public Shared ReadOnly Property RETENCION As SqlParameter
			Get
				Return New SqlParameter("@RETENCION", SqlDbType.VarChar, 2)
			End Get
		End Property
		
		Public Shared ReadOnly Property RETEICA As SqlParameter
			Get
				Return New SqlParameter("@RETEICA", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property ORDEN As SqlParameter
			Get
				' ORDEN is a fixed-length Int, so the size of 0 carries no length limit.
				Return New SqlParameter("@ORDEN", SqlDbType.Int, 0)
			End Get
		End Property
		
	End Class
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Column-name constants used as keys by the typed properties, the clause parameters and the
	''' command bindings.
	''' </summary>
	Public class ColumnNames
		
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const TARIFAIVA As String = "TARIFAIVA"
		Public Const RETENCION As String = "RETENCION"
		Public Const RETEICA As String = "RETEICA"
		Public Const ORDEN As String = "ORDEN"

		''' <summary>
		''' Shared lookup table, filled on the first ToPropertyName call and kept for the life of
		''' the process.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		

		''' <summary>
		''' Maps a column name to its property name. Here the two names are identical, so "NOMBRE"
		''' gives "NOMBRE". The Hashtable is case-sensitive by default, so "nombre" or an unknown
		''' name finds no entry and returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
		
				ht(CODIGO) = _TBLGRUPOS.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLGRUPOS.PropertyNames.NOMBRE
				ht(TARIFAIVA) = _TBLGRUPOS.PropertyNames.TARIFAIVA
				ht(RETENCION) = _TBLGRUPOS.PropertyNames.RETENCION
				ht(RETEICA) = _TBLGRUPOS.PropertyNames.RETEICA
				ht(ORDEN) = _TBLGRUPOS.PropertyNames.ORDEN

			End If
			
			' A missing key yields Nothing from the Hashtable, and CType of Nothing to String
			' stays Nothing, so no exception is raised.
			Return CType(ht(columnName), String) 
			
		End Function
		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const TARIFAIVA As String = "TARIFAIVA"
		Public Const RETENCION As String = "RETENCION"
		Public Const RETEICA As String = "RETEICA"
		Public Const ORDEN As String = "ORDEN"

		Shared Private ht As Hashtable = Nothing	

		''' <summary>
		''' Does the reverse of ToPropertyName and follows the same rules: the table is built
		''' lazily, the mapping is the identity for these six names, and an unknown name returns
		''' Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
						
				ht(CODIGO) = _TBLGRUPOS.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLGRUPOS.ColumnNames.NOMBRE
				ht(TARIFAIVA) = _TBLGRUPOS.ColumnNames.TARIFAIVA
				ht(RETENCION) = _TBLGRUPOS.ColumnNames.RETENCION
				ht(RETEICA) = _TBLGRUPOS.ColumnNames.RETEICA
				ht(ORDEN) = _TBLGRUPOS.ColumnNames.ORDEN

			End If
			
			Return CType(ht(propertyName), String) 
			
		End Function
		
	End Class
	#End Region
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties below, so code can refer to the string view of a column by
	''' constant.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const CODIGO As String = "s_CODIGO"
		Public Const NOMBRE As String = "s_NOMBRE"
		Public Const TARIFAIVA As String = "s_TARIFAIVA"
		Public Const RETENCION As String = "s_RETENCION"
		Public Const RETEICA As String = "s_RETEICA"
		Public Const ORDEN As String = "s_ORDEN"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' The typed properties read and write the current row through the base accessors, keyed by
		''' the column-name constant.
		''' </summary>
		Public Overridable Property CODIGO As String
			Get
				Return MyBase.GetString(ColumnNames.CODIGO)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.CODIGO, Value)
			End Set
		End Property

		Public Overridable Property NOMBRE As String
			Get
				Return MyBase.GetString(ColumnNames.NOMBRE)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.NOMBRE, Value)
			End Set
		End Property

		Public Overridable Property TARIFAIVA As String
			Get
				Return MyBase.GetString(ColumnNames.TARIFAIVA)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.TARIFAIVA, Value)
			End Set
		End Property

		Public Overridable Property RETENCION As String
			Get
				Return MyBase.GetString(ColumnNames.RETENCION)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.RETENCION, Value)
			End Set
		End Property

		Public Overridable Property RETEICA As String
			Get
				Return MyBase.GetString(ColumnNames.RETEICA)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.RETEICA, Value)
			End Set
		End Property

		''' <summary>
		''' ORDEN is the only non-string column, so it goes through the base GetInteger and
		''' SetInteger.
		''' </summary>
		Public Overridable Property ORDEN As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.ORDEN)
			End Get
			Set(Value As Integer)
				MyBase.SetInteger(ColumnNames.ORDEN, Value)
			End Set
		End Property


	#End Region	

	#Region "String Properties" 

		''' <summary>
		''' The string properties make an empty string stand for database null in both directions. A
		''' null column reads as String.Empty, and an empty value written to the property sets the
		''' column to null.
		''' </summary>
		Public Overridable Property s_CODIGO As String
			Get
				If Me.IsColumnNull(ColumnNames.CODIGO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CODIGO)
				End If
			End Get
			Set(Value As String)
				' VB's = operator treats Nothing as equal to String.Empty, so assigning Nothing
				' also sets the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CODIGO)
				Else
					' The converted value is written through the overridable CODIGO property
					' rather than stored directly, so a derived class that overrides CODIGO also
					' sees writes made through s_CODIGO.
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
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NOMBRE)
				Else
					Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TARIFAIVA As String
			Get
				If Me.IsColumnNull(ColumnNames.TARIFAIVA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.TARIFAIVA)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TARIFAIVA)
				Else
					Me.TARIFAIVA = MyBase.SetStringAsString(ColumnNames.TARIFAIVA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_RETENCION As String
			Get
				If Me.IsColumnNull(ColumnNames.RETENCION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.RETENCION)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RETENCION)
				Else
					Me.RETENCION = MyBase.SetStringAsString(ColumnNames.RETENCION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_RETEICA As String
			Get
				If Me.IsColumnNull(ColumnNames.RETEICA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.RETEICA)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RETEICA)
				Else
					Me.RETEICA = MyBase.SetStringAsString(ColumnNames.RETEICA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' A string view of the integer column. For example, "12" passes through SetIntegerAsString
		''' and is stored as ORDEN = 12, while "" sets the column to null.
		''' </summary>
		Public Overridable Property s_ORDEN As String
			Get
				If Me.IsColumnNull(ColumnNames.ORDEN) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ORDEN)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ORDEN)
				Else
					Me.ORDEN = MyBase.SetIntegerAsString(ColumnNames.ORDEN, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
	''' <summary>
	''' Created on first read and reused until FlushData clears it, so conditions added through it
	''' build up on the same query.
	''' </summary>
	Public ReadOnly Property Where() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = new WhereClause(Me)
			End If
			
			Return _whereClause
		End Get
	End Property

    Private _whereClause As WhereClause = Nothing
		
	''' <summary>
	''' Two ways to add equality conditions to the entity's query. The plain column properties add
	''' at most one cached parameter per column. The TearOff properties add a new parameter on every
	''' read, which lets the same column appear in several conditions.
	''' </summary>
	Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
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

		Private _tearOff As TearOffWhereParameter = Nothing

		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property CODIGO() As WhereParameter
				Get
					' Every read builds a new WhereParameter with the Equal operand, bound to a
					' fresh typed parameter, and appends it to the query. Reading CODIGO twice
					' therefore adds two conditions.
					Dim where As WhereParameter = new WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NOMBRE() As WhereParameter
				Get
					Dim where As WhereParameter = new WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TARIFAIVA() As WhereParameter
				Get
					Dim where As WhereParameter = new WhereParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RETENCION() As WhereParameter
				Get
					Dim where As WhereParameter = new WhereParameter(ColumnNames.RETENCION, Parameters.RETENCION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RETEICA() As WhereParameter
				Get
					Dim where As WhereParameter = new WhereParameter(ColumnNames.RETEICA, Parameters.RETEICA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ORDEN() As WhereParameter
				Get
					Dim where As WhereParameter = new WhereParameter(ColumnNames.ORDEN, Parameters.ORDEN, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
		
		Public ReadOnly Property CODIGO() As WhereParameter 
			Get
				' The first read registers a parameter through TearOff and caches it. Later reads
				' return that same object without adding another condition, until WhereClauseReset
				' runs.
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

		Public ReadOnly Property TARIFAIVA() As WhereParameter 
			Get
				If _TARIFAIVA_W Is Nothing Then
					_TARIFAIVA_W = TearOff.TARIFAIVA
				End If
				Return _TARIFAIVA_W
			End Get
		End Property

		Public ReadOnly Property RETENCION() As WhereParameter 
			Get
				If _RETENCION_W Is Nothing Then
					_RETENCION_W = TearOff.RETENCION
				End If
				Return _RETENCION_W
			End Get
		End Property

		Public ReadOnly Property RETEICA() As WhereParameter 
			Get
				If _RETEICA_W Is Nothing Then
					_RETEICA_W = TearOff.RETEICA
				End If
				Return _RETEICA_W
			End Get
		End Property

		Public ReadOnly Property ORDEN() As WhereParameter 
			Get
				If _ORDEN_W Is Nothing Then
					_ORDEN_W = TearOff.ORDEN
				End If
				Return _ORDEN_W
			End Get
		End Property

		Private _CODIGO_W As WhereParameter = Nothing
		Private _NOMBRE_W As WhereParameter = Nothing
		Private _TARIFAIVA_W As WhereParameter = Nothing
		Private _RETENCION_W As WhereParameter = Nothing
		Private _RETEICA_W As WhereParameter = Nothing
		Private _ORDEN_W As WhereParameter = Nothing

		''' <summary>
		''' Both halves are needed. Clearing only the caches would leave the old conditions in the
		''' query. Flushing only the query would leave cached parameters that later reads return
		''' without adding them again, so those conditions would silently drop out.
		''' </summary>
		Public Sub WhereClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_TARIFAIVA_W = Nothing
		_RETENCION_W = Nothing
		_RETEICA_W = Nothing
		_ORDEN_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Typed as BusinessEntity, which is enough to reach Query, where the parameters are
		''' collected.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	

	''' <summary>
	''' Created lazily like Where and dropped by FlushData, so aggregate parameters build up on one
	''' query until then.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = new AggregateClause(Me)
			End If
			
			Return _aggregateClause
		End Get
	End Property

    Private _aggregateClause As AggregateClause = Nothing

    ''' <summary>
    ''' Works like WhereClause, but for aggregate parameters. The plain properties cache one
    ''' parameter per column, and TearOff adds a new one on every read.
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

		Private _tearOff As TearOffAggregateParameter = Nothing

		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
			Public ReadOnly Property CODIGO() As AggregateParameter
				Get
					' Every read creates a new AggregateParameter for the column, typed by the
					' matching SqlParameter, and adds it to the query. Reading twice adds two
					' aggregates.
					Dim where As AggregateParameter = new AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NOMBRE() As AggregateParameter
				Get
					Dim where As AggregateParameter = new AggregateParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TARIFAIVA() As AggregateParameter
				Get
					Dim where As AggregateParameter = new AggregateParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RETENCION() As AggregateParameter
				Get
					Dim where As AggregateParameter = new AggregateParameter(ColumnNames.RETENCION, Parameters.RETENCION)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RETEICA() As AggregateParameter
				Get
					Dim where As AggregateParameter = new AggregateParameter(ColumnNames.RETEICA, Parameters.RETEICA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ORDEN() As AggregateParameter
				Get
					Dim where As AggregateParameter = new AggregateParameter(ColumnNames.ORDEN, Parameters.ORDEN)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
		
		Public ReadOnly Property CODIGO() As AggregateParameter 
			Get
				' Cached after the first read, so repeated reads refer to one aggregate until
				' AggregateClauseReset.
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

		Public ReadOnly Property TARIFAIVA() As AggregateParameter 
			Get
				If _TARIFAIVA_W Is Nothing Then
					_TARIFAIVA_W = TearOff.TARIFAIVA
				End If
				Return _TARIFAIVA_W
			End Get
		End Property

		Public ReadOnly Property RETENCION() As AggregateParameter 
			Get
				If _RETENCION_W Is Nothing Then
					_RETENCION_W = TearOff.RETENCION
				End If
				Return _RETENCION_W
			End Get
		End Property

		Public ReadOnly Property RETEICA() As AggregateParameter 
			Get
				If _RETEICA_W Is Nothing Then
					_RETEICA_W = TearOff.RETEICA
				End If
				Return _RETEICA_W
			End Get
		End Property

		Public ReadOnly Property ORDEN() As AggregateParameter 
			Get
				If _ORDEN_W Is Nothing Then
					_ORDEN_W = TearOff.ORDEN
				End If
				Return _ORDEN_W
			End Get
		End Property

		Private _CODIGO_W As AggregateParameter = Nothing
		Private _NOMBRE_W As AggregateParameter = Nothing
		Private _TARIFAIVA_W As AggregateParameter = Nothing
		Private _RETENCION_W As AggregateParameter = Nothing
		Private _RETEICA_W As AggregateParameter = Nothing
		Private _ORDEN_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the caches and the query's aggregate list together, for the same reason as
		''' WhereClauseReset: clearing only one side leaves the two out of step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_TARIFAIVA_W = Nothing
		_RETENCION_W = Nothing
		_RETEICA_W = Nothing
		_ORDEN_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
    End Class	
	
#End Region	

	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		' Insert and update build their commands the same way and differ only in the procedure
		' name, since both bind all six columns.
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_TBLGRUPOSInsert]"

		' The parameters are bound by source column, so each value is taken from the row being
		' saved rather than set here.
		CreateParameters(cmd)

		Return cmd
		
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_TBLGRUPOSUpdate]"
		
		CreateParameters(cmd)

		Return cmd
		
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		
		' Delete needs only the key, so only @CODIGO is bound.
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_TBLGRUPOSDelete]"

		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		' The key comes from the row's Current version, the same version the insert and update
		' bindings use.
		p.SourceVersion = DataRowVersion.Current


		Return cmd
		
	End Function	
	
	''' <summary>
	''' Binds all six columns, each to its own column's Current value. Adding a column requires
	''' matching changes here, in Parameters and in ColumnNames, or the procedures will receive
	''' mismatched arguments.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand) 
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TARIFAIVA)
		p.SourceColumn = ColumnNames.TARIFAIVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RETENCION)
		p.SourceColumn = ColumnNames.RETENCION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RETEICA)
		p.SourceColumn = ColumnNames.RETEICA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ORDEN)
		p.SourceColumn = ColumnNames.ORDEN
		p.SourceVersion = DataRowVersion.Current

		
	End Sub	
	
End Class
