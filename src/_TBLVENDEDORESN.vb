' Maps the TBLVENDEDORESN table onto a MyGeneration dOOdads entity for SQL Server. Loads and saves
' go through stored procedures, and column values are read and written through typed and
' string-form properties. Nested classes hold the per-column metadata: SqlParameter factories,
' column-name and property-name constants with lazy lookup tables, and the s_ names of the string
' properties. The Where and Aggregate properties each lazily create one clause object per entity,
' whose column properties register parameters on the entity's Query. FlushData drops both clause
' objects, so the next access to either starts fresh. The class is MustInherit, so callers work
' through a derived concrete class.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

Public MustInherit Class _TBLVENDEDORESN
	Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName both get the same table name, so the entity reads from and maps
	''' to that one table. Derived classes that call this constructor inherit both settings.
	''' </summary>
	Public Sub New() 
		Me.QuerySource = "TBLVENDEDORESN"
		Me.MappingName = "TBLVENDEDORESN"
	End Sub

	''' <summary>
	''' Only forwards to the base AddNew and adds no column defaults. It stays an overridable point
	''' where a derived class can add them.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' Runs the base flush after forgetting the clause objects. This order makes both Where and
	''' Aggregate build new clause objects, with empty parameter caches, on their next access.
	''' </summary>
	Public Overrides Sub FlushData()
		' Without this reset, Where would hand back the old clause, and its cached WhereParameter
		' objects would belong to the query state from before the flush.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Loads every row through the LoadAll stored procedure and returns the Boolean that
	''' LoadFromSql reports, unchanged.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' Nothing, rather than an empty dictionary, is passed because the procedure takes no
		' parameters.
		Dim params As ListDictionary = Nothing
		
	
		' The command text is the SchemaStoredProcedure prefix followed by the fixed procedure
		' name, all wrapped in one pair of square brackets. CommandType.StoredProcedure makes it
		' run as a procedure call, not as SQL text.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLVENDEDORESNLoadAll]", params, CommandType.StoredProcedure)
	
	End Function

	''' <summary>
	''' Loads by key through the LoadByPrimaryKey procedure, passing the single CODIGO value. The
	''' result is whatever LoadFromSql reports. Overridable, so a derived class can change how the
	''' key lookup is done.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

		Dim params As ListDictionary = New ListDictionary()
		' The dictionary key is a fresh SqlParameter carrying the name @CODIGO, the VarChar type
		' and the length 4; the dictionary value is the argument. For example,
		' LoadByPrimaryKey("V001") pairs @CODIGO varchar(4) with "V001".
		params.Add(_TBLVENDEDORESN.Parameters.CODIGO, CODIGO)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLVENDEDORESNLoadByPrimaryKey]", params, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Factories for the stored-procedure parameters, one per column. Each property builds a new
	''' SqlParameter on every read. A SqlParameter that already belongs to one
	''' SqlParameterCollection cannot be added to another, so fresh instances let every command and
	''' where/aggregate parameter own its own.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				' Length 4 is the key's size. The same definition is used by LoadByPrimaryKey, the
				' where and aggregate parameters, and the insert, update and delete commands.
				Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 4)
			End Get
		End Property

		
		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				' VarChar sizes here follow the column widths. For example, NOMBRE allows 30
				' characters, and that size travels with every command that uses this parameter.
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 30)
			End Get
		End Property

		
		Public Shared ReadOnly Property CEDULA As SqlParameter
			Get
				' CEDULA is sized 11 as a VarChar, so the value is handled as text, not as a
				' number.
				Return New SqlParameter("@CEDULA", SqlDbType.VarChar, 11)
			End Get
		End Property

		
		Public Shared ReadOnly Property FECHAINGRESO As SqlParameter
			Get
				' The DateTime and Decimal parameters are given size 0, since those types are not
				' length-bound like the VarChar ones.
				Return New SqlParameter("@FECHAINGRESO", SqlDbType.DateTime, 0)
			End Get
		End Property

		
		Public Shared ReadOnly Property COMISION As SqlParameter
			Get
				' COMISION and the four RECAUDO parameters are all Decimal with size 0, and no
				' precision or scale is set on them here.
				Return New SqlParameter("@COMISION", SqlDbType.Decimal, 0)
			End Get
		End Property

		
		Public Shared ReadOnly Property RECAUDO0 As SqlParameter
			Get
				Return New SqlParameter("@RECAUDO0", SqlDbType.Decimal, 0)
			End Get
		End Property

		
		Public Shared ReadOnly Property RECAUDO30 As SqlParameter
			Get
				Return New SqlParameter("@RECAUDO30", SqlDbType.Decimal, 0)
			End Get
		End Property

		
		Public Shared ReadOnly Property RECAUDO60 As SqlParameter
			Get
				Return New SqlParameter("@RECAUDO60", SqlDbType.Decimal, 0)
			End Get
		End Property

		
		Public Shared ReadOnly Property RECAUDO90 As SqlParameter
			Get
				Return New SqlParameter("@RECAUDO90", SqlDbType.Decimal, 0)
			End Get
		End Property

		
		Public Shared ReadOnly Property EMAIL As SqlParameter
			Get
				' EMAIL allows 20 characters as a VarChar.
				Return New SqlParameter("@EMAIL", SqlDbType.VarChar, 20)
			End Get
		End Property

		
		Public Shared ReadOnly Property DIRECCION As SqlParameter
			Get
				Return New SqlParameter("@DIRECCION", SqlDbType.VarChar, 30)
			End Get
		End Property

		
		Public Shared ReadOnly Property TELEFONOS As SqlParameter
			Get
				Return New SqlParameter("@TELEFONOS", SqlDbType.VarChar, 16)
			End Get
		End Property

		
		Public Shared ReadOnly Property CELULAR As SqlParameter
			Get
				Return New SqlParameter("@CELULAR", SqlDbType.VarChar, 12)
			End Get
		End Property

		
		Public Shared ReadOnly Property BIPPER As SqlParameter
			Get
				Return New SqlParameter("@BIPPER", SqlDbType.VarChar, 16)
			End Get
		End Property

		
		Public Shared ReadOnly Property CARGO As SqlParameter
			Get
				Return New SqlParameter("@CARGO", SqlDbType.VarChar, 40)
			End Get
		End Property

		
		Public Shared ReadOnly Property LOCALIZACION As SqlParameter
			Get
				' LOCALIZACION, CLASIFICACION, PERSONA and CATEGORIA all share the VarChar length
				' 5.
				Return New SqlParameter("@LOCALIZACION", SqlDbType.VarChar, 5)
			End Get
		End Property

		
		Public Shared ReadOnly Property CLASIFICACION As SqlParameter
			Get
				Return New SqlParameter("@CLASIFICACION", SqlDbType.VarChar, 5)
			End Get
		End Property

		
		Public Shared ReadOnly Property PERSONA As SqlParameter
			Get
				Return New SqlParameter("@PERSONA", SqlDbType.VarChar, 5)
			End Get
		End Property

		
		Public Shared ReadOnly Property FECHANACIMIENTO As SqlParameter
			Get
				Return New SqlParameter("@FECHANACIMIENTO", SqlDbType.DateTime, 0)
			End Get
		End Property

		
		Public Shared ReadOnly Property SEXO As SqlParameter
			Get
				' SEXO is a single-character VarChar.
				Return New SqlParameter("@SEXO", SqlDbType.VarChar, 1)
			End Get
		End Property

		
		Public Shared ReadOnly Property CATEGORIA As SqlParameter
			Get
				Return New SqlParameter("@CATEGORIA", SqlDbType.VarChar, 5)
			End Get
		End Property

	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names. GetString, SetString and the other base accessors use these constants
	''' as keys, and the command parameters use them as SourceColumn, so each must match the table's
	''' column name exactly.
	''' </summary>
	Public class ColumnNames
		
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const CEDULA As String = "CEDULA"
		Public Const FECHAINGRESO As String = "FECHAINGRESO"
		Public Const COMISION As String = "COMISION"
		Public Const RECAUDO0 As String = "RECAUDO0"
		Public Const RECAUDO30 As String = "RECAUDO30"
		Public Const RECAUDO60 As String = "RECAUDO60"
		Public Const RECAUDO90 As String = "RECAUDO90"
		Public Const EMAIL As String = "EMAIL"
		Public Const DIRECCION As String = "DIRECCION"
		Public Const TELEFONOS As String = "TELEFONOS"
		Public Const CELULAR As String = "CELULAR"
		Public Const BIPPER As String = "BIPPER"
		Public Const CARGO As String = "CARGO"
		Public Const LOCALIZACION As String = "LOCALIZACION"
		Public Const CLASIFICACION As String = "CLASIFICACION"
		Public Const PERSONA As String = "PERSONA"
		Public Const FECHANACIMIENTO As String = "FECHANACIMIENTO"
		Public Const SEXO As String = "SEXO"
		Public Const CATEGORIA As String = "CATEGORIA"

		''' <summary>
		''' Maps a column name to its property name through a shared Hashtable built on the first
		''' call. Hashtable's default comparison is case-sensitive, so "codigo" is not found; like
		''' any unknown name, it comes back as Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled only when the shared field is still Nothing, so the 21 entries
			' are built once and reused by later calls.
			If ht Is Nothing Then

				ht = new Hashtable
				
				' Every column maps to a property of the same spelling, for example "RECAUDO30" to
				' "RECAUDO30". Callers still go through the lookup rather than assuming the two
				' names are equal.
				ht(CODIGO) = _TBLVENDEDORESN.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLVENDEDORESN.PropertyNames.NOMBRE
				ht(CEDULA) = _TBLVENDEDORESN.PropertyNames.CEDULA
				ht(FECHAINGRESO) = _TBLVENDEDORESN.PropertyNames.FECHAINGRESO
				ht(COMISION) = _TBLVENDEDORESN.PropertyNames.COMISION
				ht(RECAUDO0) = _TBLVENDEDORESN.PropertyNames.RECAUDO0
				ht(RECAUDO30) = _TBLVENDEDORESN.PropertyNames.RECAUDO30
				ht(RECAUDO60) = _TBLVENDEDORESN.PropertyNames.RECAUDO60
				ht(RECAUDO90) = _TBLVENDEDORESN.PropertyNames.RECAUDO90
				ht(EMAIL) = _TBLVENDEDORESN.PropertyNames.EMAIL
				ht(DIRECCION) = _TBLVENDEDORESN.PropertyNames.DIRECCION
				ht(TELEFONOS) = _TBLVENDEDORESN.PropertyNames.TELEFONOS
				ht(CELULAR) = _TBLVENDEDORESN.PropertyNames.CELULAR
				ht(BIPPER) = _TBLVENDEDORESN.PropertyNames.BIPPER
				ht(CARGO) = _TBLVENDEDORESN.PropertyNames.CARGO
				ht(LOCALIZACION) = _TBLVENDEDORESN.PropertyNames.LOCALIZACION
				ht(CLASIFICACION) = _TBLVENDEDORESN.PropertyNames.CLASIFICACION
				ht(PERSONA) = _TBLVENDEDORESN.PropertyNames.PERSONA
				ht(FECHANACIMIENTO) = _TBLVENDEDORESN.PropertyNames.FECHANACIMIENTO
				ht(SEXO) = _TBLVENDEDORESN.PropertyNames.SEXO
				ht(CATEGORIA) = _TBLVENDEDORESN.PropertyNames.CATEGORIA

			End If
			
			' A missing key yields Nothing from the Hashtable, and CType of Nothing to String
			' stays Nothing instead of throwing.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by all instances; Nothing until ToPropertyName first runs.
		''' </summary>
		Private Shared ht As Hashtable = Nothing

	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Names of the typed properties in the Properties region. ToColumnName is the inverse of
	''' ColumnNames.ToPropertyName.
	''' </summary>
	Public class PropertyNames
		
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const CEDULA As String = "CEDULA"
		Public Const FECHAINGRESO As String = "FECHAINGRESO"
		Public Const COMISION As String = "COMISION"
		Public Const RECAUDO0 As String = "RECAUDO0"
		Public Const RECAUDO30 As String = "RECAUDO30"
		Public Const RECAUDO60 As String = "RECAUDO60"
		Public Const RECAUDO90 As String = "RECAUDO90"
		Public Const EMAIL As String = "EMAIL"
		Public Const DIRECCION As String = "DIRECCION"
		Public Const TELEFONOS As String = "TELEFONOS"
		Public Const CELULAR As String = "CELULAR"
		Public Const BIPPER As String = "BIPPER"
		Public Const CARGO As String = "CARGO"
		Public Const LOCALIZACION As String = "LOCALIZACION"
		Public Const CLASIFICACION As String = "CLASIFICACION"
		Public Const PERSONA As String = "PERSONA"
		Public Const FECHANACIMIENTO As String = "FECHANACIMIENTO"
		Public Const SEXO As String = "SEXO"
		Public Const CATEGORIA As String = "CATEGORIA"

		''' <summary>
		''' Uses the same lazy Hashtable pattern in the other direction. An unknown or differently
		''' cased property name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				' Keys are the property-name constants and values the column-name constants, the
				' reverse of the table in ColumnNames.
				ht(CODIGO) = _TBLVENDEDORESN.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLVENDEDORESN.ColumnNames.NOMBRE
				ht(CEDULA) = _TBLVENDEDORESN.ColumnNames.CEDULA
				ht(FECHAINGRESO) = _TBLVENDEDORESN.ColumnNames.FECHAINGRESO
				ht(COMISION) = _TBLVENDEDORESN.ColumnNames.COMISION
				ht(RECAUDO0) = _TBLVENDEDORESN.ColumnNames.RECAUDO0
				ht(RECAUDO30) = _TBLVENDEDORESN.ColumnNames.RECAUDO30
				ht(RECAUDO60) = _TBLVENDEDORESN.ColumnNames.RECAUDO60
				ht(RECAUDO90) = _TBLVENDEDORESN.ColumnNames.RECAUDO90
				ht(EMAIL) = _TBLVENDEDORESN.ColumnNames.EMAIL
				ht(DIRECCION) = _TBLVENDEDORESN.ColumnNames.DIRECCION
				ht(TELEFONOS) = _TBLVENDEDORESN.ColumnNames.TELEFONOS
				ht(CELULAR) = _TBLVENDEDORESN.ColumnNames.CELULAR
				ht(BIPPER) = _TBLVENDEDORESN.ColumnNames.BIPPER
				ht(CARGO) = _TBLVENDEDORESN.ColumnNames.CARGO
				ht(LOCALIZACION) = _TBLVENDEDORESN.ColumnNames.LOCALIZACION
				ht(CLASIFICACION) = _TBLVENDEDORESN.ColumnNames.CLASIFICACION
				ht(PERSONA) = _TBLVENDEDORESN.ColumnNames.PERSONA
				ht(FECHANACIMIENTO) = _TBLVENDEDORESN.ColumnNames.FECHANACIMIENTO
				ht(SEXO) = _TBLVENDEDORESN.ColumnNames.SEXO
				ht(CATEGORIA) = _TBLVENDEDORESN.ColumnNames.CATEGORIA

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' A separate shared table from the one in ColumnNames, although both hold the same 21
		''' pairs.
		''' </summary>
		Private Shared ht As Hashtable = Nothing

	End Class
	#End Region	

	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string-form properties, each formed as "s_" plus the column name, for
	''' example "s_COMISION". This class offers no lookup function, only the constants.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const CODIGO As String = "s_CODIGO"
		Public Const NOMBRE As String = "s_NOMBRE"
		Public Const CEDULA As String = "s_CEDULA"
		Public Const FECHAINGRESO As String = "s_FECHAINGRESO"
		Public Const COMISION As String = "s_COMISION"
		Public Const RECAUDO0 As String = "s_RECAUDO0"
		Public Const RECAUDO30 As String = "s_RECAUDO30"
		Public Const RECAUDO60 As String = "s_RECAUDO60"
		Public Const RECAUDO90 As String = "s_RECAUDO90"
		Public Const EMAIL As String = "s_EMAIL"
		Public Const DIRECCION As String = "s_DIRECCION"
		Public Const TELEFONOS As String = "s_TELEFONOS"
		Public Const CELULAR As String = "s_CELULAR"
		Public Const BIPPER As String = "s_BIPPER"
		Public Const CARGO As String = "s_CARGO"
		Public Const LOCALIZACION As String = "s_LOCALIZACION"
		Public Const CLASIFICACION As String = "s_CLASIFICACION"
		Public Const PERSONA As String = "s_PERSONA"
		Public Const FECHANACIMIENTO As String = "s_FECHANACIMIENTO"
		Public Const SEXO As String = "s_SEXO"
		Public Const CATEGORIA As String = "s_CATEGORIA"

	End Class
	#End Region		
	
	#Region "Where Clause"
    ''' <summary>
    ''' Per-entity cache behind the Where property; FlushData sets it back to Nothing.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
   
	''' <summary>
	''' Builds filter conditions for the entity's Query, one WhereParameter per column. A TearOff
	''' property adds a new parameter on every read. A column property on this class adds one on the
	''' first read and returns the cached one after that.
	''' </summary>
	Public Class WhereClause

		''' <summary>
		''' The entity passed in is the one whose Query receives every parameter made through this
		''' clause; Where passes Me.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity) 
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created on first use and reused afterwards. It holds only a back reference to this
		''' clause, so it carries no per-column state.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		#Region "TearOff's"
		''' <summary>
		''' Each property here both creates and registers a parameter. Reading the same property
		''' twice therefore adds two separate conditions on that column, which is how a caller puts
		''' more than one condition on a column such as FECHAINGRESO.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' Pairs the column name with a freshly built SqlParameter and starts with the Equal
			''' operand. The parameter is added to the query before it is returned, so it is
			''' registered even if the caller discards the result.
			''' </summary>
			Public ReadOnly Property CODIGO() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
					' Registration happens inside the getter, so merely reading this property, for
					' instance in a debugger watch, changes the query.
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

			Public ReadOnly Property CEDULA() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.CEDULA, Parameters.CEDULA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property FECHAINGRESO() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.FECHAINGRESO, Parameters.FECHAINGRESO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property COMISION() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.COMISION, Parameters.COMISION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property RECAUDO0() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.RECAUDO0, Parameters.RECAUDO0, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property RECAUDO30() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.RECAUDO30, Parameters.RECAUDO30, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property RECAUDO60() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.RECAUDO60, Parameters.RECAUDO60, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property RECAUDO90() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.RECAUDO90, Parameters.RECAUDO90, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property EMAIL() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.EMAIL, Parameters.EMAIL, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property DIRECCION() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.DIRECCION, Parameters.DIRECCION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property TELEFONOS() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.TELEFONOS, Parameters.TELEFONOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property CELULAR() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.CELULAR, Parameters.CELULAR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property BIPPER() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.BIPPER, Parameters.BIPPER, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property CARGO() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.CARGO, Parameters.CARGO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property LOCALIZACION() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.LOCALIZACION, Parameters.LOCALIZACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property CLASIFICACION() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.CLASIFICACION, Parameters.CLASIFICACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property PERSONA() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.PERSONA, Parameters.PERSONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property FECHANACIMIENTO() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.FECHANACIMIENTO, Parameters.FECHANACIMIENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property SEXO() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.SEXO, Parameters.SEXO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property CATEGORIA() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.CATEGORIA, Parameters.CATEGORIA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property


			''' <summary>
			''' Back reference used to reach the clause's private entity field, and through it the
			''' Query.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' Returns the same WhereParameter on every read until WhereClauseReset. Using Where.CODIGO
		''' twice therefore refers to one condition, not two; the first read also registers it with
		''' the query through TearOff.
		''' </summary>
		Public ReadOnly Property CODIGO() As WhereParameter 
			Get
				' Only an empty cache slot triggers TearOff, which is the one place a new
				' parameter is registered for this column.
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

		Public ReadOnly Property CEDULA() As WhereParameter 
			Get
				If _CEDULA_W Is Nothing Then
					_CEDULA_W = TearOff.CEDULA
				End If
				Return _CEDULA_W
			End Get
		End Property

		Public ReadOnly Property FECHAINGRESO() As WhereParameter 
			Get
				If _FECHAINGRESO_W Is Nothing Then
					_FECHAINGRESO_W = TearOff.FECHAINGRESO
				End If
				Return _FECHAINGRESO_W
			End Get
		End Property

		Public ReadOnly Property COMISION() As WhereParameter 
			Get
				If _COMISION_W Is Nothing Then
					_COMISION_W = TearOff.COMISION
				End If
				Return _COMISION_W
			End Get
		End Property

		Public ReadOnly Property RECAUDO0() As WhereParameter 
			Get
				If _RECAUDO0_W Is Nothing Then
					_RECAUDO0_W = TearOff.RECAUDO0
				End If
				Return _RECAUDO0_W
			End Get
		End Property

		Public ReadOnly Property RECAUDO30() As WhereParameter 
			Get
				If _RECAUDO30_W Is Nothing Then
					_RECAUDO30_W = TearOff.RECAUDO30
				End If
				Return _RECAUDO30_W
			End Get
		End Property

		Public ReadOnly Property RECAUDO60() As WhereParameter 
			Get
				If _RECAUDO60_W Is Nothing Then
					_RECAUDO60_W = TearOff.RECAUDO60
				End If
				Return _RECAUDO60_W
			End Get
		End Property

		Public ReadOnly Property RECAUDO90() As WhereParameter 
			Get
				If _RECAUDO90_W Is Nothing Then
					_RECAUDO90_W = TearOff.RECAUDO90
				End If
				Return _RECAUDO90_W
			End Get
		End Property

		Public ReadOnly Property EMAIL() As WhereParameter 
			Get
				If _EMAIL_W Is Nothing Then
					_EMAIL_W = TearOff.EMAIL
				End If
				Return _EMAIL_W
			End Get
		End Property

		Public ReadOnly Property DIRECCION() As WhereParameter 
			Get
				If _DIRECCION_W Is Nothing Then
					_DIRECCION_W = TearOff.DIRECCION
				End If
				Return _DIRECCION_W
			End Get
		End Property

		Public ReadOnly Property TELEFONOS() As WhereParameter 
			Get
				If _TELEFONOS_W Is Nothing Then
					_TELEFONOS_W = TearOff.TELEFONOS
				End If
				Return _TELEFONOS_W
			End Get
		End Property

		Public ReadOnly Property CELULAR() As WhereParameter 
			Get
				If _CELULAR_W Is Nothing Then
					_CELULAR_W = TearOff.CELULAR
				End If
				Return _CELULAR_W
			End Get
		End Property

		Public ReadOnly Property BIPPER() As WhereParameter 
			Get
				If _BIPPER_W Is Nothing Then
					_BIPPER_W = TearOff.BIPPER
				End If
				Return _BIPPER_W
			End Get
		End Property

		Public ReadOnly Property CARGO() As WhereParameter 
			Get
				If _CARGO_W Is Nothing Then
					_CARGO_W = TearOff.CARGO
				End If
				Return _CARGO_W
			End Get
		End Property

		Public ReadOnly Property LOCALIZACION() As WhereParameter 
			Get
				If _LOCALIZACION_W Is Nothing Then
					_LOCALIZACION_W = TearOff.LOCALIZACION
				End If
				Return _LOCALIZACION_W
			End Get
		End Property

		Public ReadOnly Property CLASIFICACION() As WhereParameter 
			Get
				If _CLASIFICACION_W Is Nothing Then
					_CLASIFICACION_W = TearOff.CLASIFICACION
				End If
				Return _CLASIFICACION_W
			End Get
		End Property

		Public ReadOnly Property PERSONA() As WhereParameter 
			Get
				If _PERSONA_W Is Nothing Then
					_PERSONA_W = TearOff.PERSONA
				End If
				Return _PERSONA_W
			End Get
		End Property

		Public ReadOnly Property FECHANACIMIENTO() As WhereParameter 
			Get
				If _FECHANACIMIENTO_W Is Nothing Then
					_FECHANACIMIENTO_W = TearOff.FECHANACIMIENTO
				End If
				Return _FECHANACIMIENTO_W
			End Get
		End Property

		Public ReadOnly Property SEXO() As WhereParameter 
			Get
				If _SEXO_W Is Nothing Then
					_SEXO_W = TearOff.SEXO
				End If
				Return _SEXO_W
			End Get
		End Property

		Public ReadOnly Property CATEGORIA() As WhereParameter 
			Get
				If _CATEGORIA_W Is Nothing Then
					_CATEGORIA_W = TearOff.CATEGORIA
				End If
				Return _CATEGORIA_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column, filled by the matching property. Clearing these alone would
		''' not remove conditions already registered in the query, which is why WhereClauseReset
		''' also flushes the query.
		''' </summary>
		Private _CODIGO_W As WhereParameter = Nothing
		Private _NOMBRE_W As WhereParameter = Nothing
		Private _CEDULA_W As WhereParameter = Nothing
		Private _FECHAINGRESO_W As WhereParameter = Nothing
		Private _COMISION_W As WhereParameter = Nothing
		Private _RECAUDO0_W As WhereParameter = Nothing
		Private _RECAUDO30_W As WhereParameter = Nothing
		Private _RECAUDO60_W As WhereParameter = Nothing
		Private _RECAUDO90_W As WhereParameter = Nothing
		Private _EMAIL_W As WhereParameter = Nothing
		Private _DIRECCION_W As WhereParameter = Nothing
		Private _TELEFONOS_W As WhereParameter = Nothing
		Private _CELULAR_W As WhereParameter = Nothing
		Private _BIPPER_W As WhereParameter = Nothing
		Private _CARGO_W As WhereParameter = Nothing
		Private _LOCALIZACION_W As WhereParameter = Nothing
		Private _CLASIFICACION_W As WhereParameter = Nothing
		Private _PERSONA_W As WhereParameter = Nothing
		Private _FECHANACIMIENTO_W As WhereParameter = Nothing
		Private _SEXO_W As WhereParameter = Nothing
		Private _CATEGORIA_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached parameter and then the query's where parameters, so the clause and
		''' the query start empty together. Clearing only the caches would leave old conditions in
		''' the query. Flushing only the query would let the properties keep returning parameters
		''' that are no longer registered.
		''' </summary>
		Public Sub WhereClauseReset()

			_CODIGO_W = Nothing
			_NOMBRE_W = Nothing
			_CEDULA_W = Nothing
			_FECHAINGRESO_W = Nothing
			_COMISION_W = Nothing
			_RECAUDO0_W = Nothing
			_RECAUDO30_W = Nothing
			_RECAUDO60_W = Nothing
			_RECAUDO90_W = Nothing
			_EMAIL_W = Nothing
			_DIRECCION_W = Nothing
			_TELEFONOS_W = Nothing
			_CELULAR_W = Nothing
			_BIPPER_W = Nothing
			_CARGO_W = Nothing
			_LOCALIZACION_W = Nothing
			_CLASIFICACION_W = Nothing
			_PERSONA_W = Nothing
			_FECHANACIMIENTO_W = Nothing
			_SEXO_W = Nothing
			_CATEGORIA_W = Nothing
				' Runs after the caches are emptied; the entity's Query owns the registered where
				' parameters.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class

    ''' <summary>
    ''' Lazily creates this entity's single WhereClause, passing Me as the target entity. After
    ''' FlushData a new clause is created here.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
      Get
        If _whereClause Is Nothing Then
          _whereClause = New WhereClause(Me)
        End If
  	
        Return _whereClause
      End Get
    End Property
	
		
	#End Region	

	#Region "Aggregate Clause"
    ''' <summary>
    ''' Per-entity cache behind the Aggregate property; FlushData sets it back to Nothing.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
   
	''' <summary>
	''' Same structure as WhereClause, but it produces AggregateParameter objects and adds them to
	''' the query's aggregate list instead of its where list.
	''' </summary>
	Public Class AggregateClause

		''' <summary>
		''' The entity passed in is the one whose Query collects the aggregate parameters; Aggregate
		''' passes Me.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity) 
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Built once per clause and reused, holding only a back reference to this clause.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Every read creates and registers a new aggregate parameter, so two reads of COMISION
		''' give two aggregate entries on the same column.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property CODIGO() As AggregateParameter
				Get
					' Unlike the where parameters, no operand is given: only the column name and a
					' fresh SqlParameter are set here.
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
					' Registered inside the getter, so a read alone adds the entry to the query.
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

			Public ReadOnly Property CEDULA() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CEDULA, Parameters.CEDULA)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property FECHAINGRESO() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.FECHAINGRESO, Parameters.FECHAINGRESO)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property COMISION() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.COMISION, Parameters.COMISION)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property RECAUDO0() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.RECAUDO0, Parameters.RECAUDO0)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property RECAUDO30() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.RECAUDO30, Parameters.RECAUDO30)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property RECAUDO60() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.RECAUDO60, Parameters.RECAUDO60)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property RECAUDO90() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.RECAUDO90, Parameters.RECAUDO90)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property EMAIL() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.EMAIL, Parameters.EMAIL)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property DIRECCION() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.DIRECCION, Parameters.DIRECCION)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property TELEFONOS() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.TELEFONOS, Parameters.TELEFONOS)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property CELULAR() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CELULAR, Parameters.CELULAR)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property BIPPER() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.BIPPER, Parameters.BIPPER)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property CARGO() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CARGO, Parameters.CARGO)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property LOCALIZACION() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.LOCALIZACION, Parameters.LOCALIZACION)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property CLASIFICACION() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CLASIFICACION, Parameters.CLASIFICACION)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property PERSONA() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.PERSONA, Parameters.PERSONA)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property FECHANACIMIENTO() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.FECHANACIMIENTO, Parameters.FECHANACIMIENTO)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property SEXO() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.SEXO, Parameters.SEXO)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property CATEGORIA() As AggregateParameter
				Get
					Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CATEGORIA, Parameters.CATEGORIA)
					Me._clause._entity.Query.AddAggregateParameter(param)
					Return param
				End Get
			End Property


			''' <summary>
			''' Back reference used to reach the clause's entity and its Query.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Caches the first aggregate parameter for the column, so repeated reads of
		''' Aggregate.CODIGO refer to one registered entry until AggregateClauseReset.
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

		Public ReadOnly Property CEDULA() As AggregateParameter 
			Get
				If _CEDULA_W Is Nothing Then
					_CEDULA_W = TearOff.CEDULA
				End If
				Return _CEDULA_W
			End Get
		End Property

		Public ReadOnly Property FECHAINGRESO() As AggregateParameter 
			Get
				If _FECHAINGRESO_W Is Nothing Then
					_FECHAINGRESO_W = TearOff.FECHAINGRESO
				End If
				Return _FECHAINGRESO_W
			End Get
		End Property

		Public ReadOnly Property COMISION() As AggregateParameter 
			Get
				If _COMISION_W Is Nothing Then
					_COMISION_W = TearOff.COMISION
				End If
				Return _COMISION_W
			End Get
		End Property

		Public ReadOnly Property RECAUDO0() As AggregateParameter 
			Get
				If _RECAUDO0_W Is Nothing Then
					_RECAUDO0_W = TearOff.RECAUDO0
				End If
				Return _RECAUDO0_W
			End Get
		End Property

		Public ReadOnly Property RECAUDO30() As AggregateParameter 
			Get
				If _RECAUDO30_W Is Nothing Then
					_RECAUDO30_W = TearOff.RECAUDO30
				End If
				Return _RECAUDO30_W
			End Get
		End Property

		Public ReadOnly Property RECAUDO60() As AggregateParameter 
			Get
				If _RECAUDO60_W Is Nothing Then
					_RECAUDO60_W = TearOff.RECAUDO60
				End If
				Return _RECAUDO60_W
			End Get
		End Property

		Public ReadOnly Property RECAUDO90() As AggregateParameter 
			Get
				If _RECAUDO90_W Is Nothing Then
					_RECAUDO90_W = TearOff.RECAUDO90
				End If
				Return _RECAUDO90_W
			End Get
		End Property

		Public ReadOnly Property EMAIL() As AggregateParameter 
			Get
				If _EMAIL_W Is Nothing Then
					_EMAIL_W = TearOff.EMAIL
				End If
				Return _EMAIL_W
			End Get
		End Property

		Public ReadOnly Property DIRECCION() As AggregateParameter 
			Get
				If _DIRECCION_W Is Nothing Then
					_DIRECCION_W = TearOff.DIRECCION
				End If
				Return _DIRECCION_W
			End Get
		End Property

		Public ReadOnly Property TELEFONOS() As AggregateParameter 
			Get
				If _TELEFONOS_W Is Nothing Then
					_TELEFONOS_W = TearOff.TELEFONOS
				End If
				Return _TELEFONOS_W
			End Get
		End Property

		Public ReadOnly Property CELULAR() As AggregateParameter 
			Get
				If _CELULAR_W Is Nothing Then
					_CELULAR_W = TearOff.CELULAR
				End If
				Return _CELULAR_W
			End Get
		End Property

		Public ReadOnly Property BIPPER() As AggregateParameter 
			Get
				If _BIPPER_W Is Nothing Then
					_BIPPER_W = TearOff.BIPPER
				End If
				Return _BIPPER_W
			End Get
		End Property

		Public ReadOnly Property CARGO() As AggregateParameter 
			Get
				If _CARGO_W Is Nothing Then
					_CARGO_W = TearOff.CARGO
				End If
				Return _CARGO_W
			End Get
		End Property

		Public ReadOnly Property LOCALIZACION() As AggregateParameter 
			Get
				If _LOCALIZACION_W Is Nothing Then
					_LOCALIZACION_W = TearOff.LOCALIZACION
				End If
				Return _LOCALIZACION_W
			End Get
		End Property

		Public ReadOnly Property CLASIFICACION() As AggregateParameter 
			Get
				If _CLASIFICACION_W Is Nothing Then
					_CLASIFICACION_W = TearOff.CLASIFICACION
				End If
				Return _CLASIFICACION_W
			End Get
		End Property

		Public ReadOnly Property PERSONA() As AggregateParameter 
			Get
				If _PERSONA_W Is Nothing Then
					_PERSONA_W = TearOff.PERSONA
				End If
				Return _PERSONA_W
			End Get
		End Property

		Public ReadOnly Property FECHANACIMIENTO() As AggregateParameter 
			Get
				If _FECHANACIMIENTO_W Is Nothing Then
					_FECHANACIMIENTO_W = TearOff.FECHANACIMIENTO
				End If
				Return _FECHANACIMIENTO_W
			End Get
		End Property

		Public ReadOnly Property SEXO() As AggregateParameter 
			Get
				If _SEXO_W Is Nothing Then
					_SEXO_W = TearOff.SEXO
				End If
				Return _SEXO_W
			End Get
		End Property

		Public ReadOnly Property CATEGORIA() As AggregateParameter 
			Get
				If _CATEGORIA_W Is Nothing Then
					_CATEGORIA_W = TearOff.CATEGORIA
				End If
				Return _CATEGORIA_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column, filled by the matching property and emptied only by
		''' AggregateClauseReset.
		''' </summary>
		Private _CODIGO_W As AggregateParameter = Nothing
		Private _NOMBRE_W As AggregateParameter = Nothing
		Private _CEDULA_W As AggregateParameter = Nothing
		Private _FECHAINGRESO_W As AggregateParameter = Nothing
		Private _COMISION_W As AggregateParameter = Nothing
		Private _RECAUDO0_W As AggregateParameter = Nothing
		Private _RECAUDO30_W As AggregateParameter = Nothing
		Private _RECAUDO60_W As AggregateParameter = Nothing
		Private _RECAUDO90_W As AggregateParameter = Nothing
		Private _EMAIL_W As AggregateParameter = Nothing
		Private _DIRECCION_W As AggregateParameter = Nothing
		Private _TELEFONOS_W As AggregateParameter = Nothing
		Private _CELULAR_W As AggregateParameter = Nothing
		Private _BIPPER_W As AggregateParameter = Nothing
		Private _CARGO_W As AggregateParameter = Nothing
		Private _LOCALIZACION_W As AggregateParameter = Nothing
		Private _CLASIFICACION_W As AggregateParameter = Nothing
		Private _PERSONA_W As AggregateParameter = Nothing
		Private _FECHANACIMIENTO_W As AggregateParameter = Nothing
		Private _SEXO_W As AggregateParameter = Nothing
		Private _CATEGORIA_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears all cached aggregate parameters and then flushes the query's aggregate list.
		''' Doing both keeps the cache and the query consistent, for the same reason as in
		''' WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_CEDULA_W = Nothing
		_FECHAINGRESO_W = Nothing
		_COMISION_W = Nothing
		_RECAUDO0_W = Nothing
		_RECAUDO30_W = Nothing
		_RECAUDO60_W = Nothing
		_RECAUDO90_W = Nothing
		_EMAIL_W = Nothing
		_DIRECCION_W = Nothing
		_TELEFONOS_W = Nothing
		_CELULAR_W = Nothing
		_BIPPER_W = Nothing
		_CARGO_W = Nothing
		_LOCALIZACION_W = Nothing
		_CLASIFICACION_W = Nothing
		_PERSONA_W = Nothing
		_FECHANACIMIENTO_W = Nothing
		_SEXO_W = Nothing
		_CATEGORIA_W = Nothing
				' Runs after the caches are emptied, so the next property read registers a fresh
				' parameter in a now empty list.
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class

    ''' <summary>
    ''' Lazily creates this entity's single AggregateClause; after FlushData a new one is created
    ''' here.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
      Get
        If _aggregateClause Is Nothing Then
          _aggregateClause = New AggregateClause(Me)
        End If
  	
        Return _aggregateClause
      End Get
    End Property
	
		
	#End Region	
	
	#Region "Fields"	
	''' <summary>
	''' Supplies the insert command to the base class as a new SqlCommand; no connection is set
	''' here. All 21 column parameters are added through CreateParameters, so the insert procedure
	''' must accept every column, CODIGO included.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' Uses the same bracketed schema-prefix form as the load procedures, with the Insert
		' procedure name.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLVENDEDORESNInsert]" 
		 
		CreateParameters(cmd) 
		
		
		Return cmd
		
	End Function
	
	''' <summary>
	''' Uses the same 21 parameters as the insert. Because every parameter reads the Current row
	''' version, a changed CODIGO is sent as its new value, and the original key is not passed to
	''' the procedure.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLVENDEDORESNUpdate]" 
			
		CreateParameters(cmd) 
	
		Return cmd
	
	End Function
	
	''' <summary>
	''' Builds the delete command with a single parameter: the key, mapped from the row's CODIGO
	''' column. No other column value reaches the delete procedure.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand	
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLVENDEDORESNDelete]"
					
		Dim p As SqlParameter
		' Parameters.CODIGO returns a new instance, so this command owns its parameter; Add
		' returns that same parameter for the mapping below.
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		Return cmd
		
	End Function	
	
	''' <summary>
	''' Adds one parameter per column in a fixed order, CODIGO first and CATEGORIA last. Insert and
	''' Update share this list, so a new column needs an entry here as well as in Parameters and
	''' ColumnNames.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		' SourceColumn and SourceVersion tell a data adapter which DataTable column, and which row
		' version, to copy into the parameter for each row it saves.
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CEDULA)
		p.SourceColumn = ColumnNames.CEDULA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHAINGRESO)
		p.SourceColumn = ColumnNames.FECHAINGRESO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.COMISION)
		p.SourceColumn = ColumnNames.COMISION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RECAUDO0)
		p.SourceColumn = ColumnNames.RECAUDO0
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RECAUDO30)
		p.SourceColumn = ColumnNames.RECAUDO30
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RECAUDO60)
		p.SourceColumn = ColumnNames.RECAUDO60
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RECAUDO90)
		p.SourceColumn = ColumnNames.RECAUDO90
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.EMAIL)
		p.SourceColumn = ColumnNames.EMAIL
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DIRECCION)
		p.SourceColumn = ColumnNames.DIRECCION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TELEFONOS)
		p.SourceColumn = ColumnNames.TELEFONOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CELULAR)
		p.SourceColumn = ColumnNames.CELULAR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BIPPER)
		p.SourceColumn = ColumnNames.BIPPER
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CARGO)
		p.SourceColumn = ColumnNames.CARGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.LOCALIZACION)
		p.SourceColumn = ColumnNames.LOCALIZACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLASIFICACION)
		p.SourceColumn = ColumnNames.CLASIFICACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PERSONA)
		p.SourceColumn = ColumnNames.PERSONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHANACIMIENTO)
		p.SourceColumn = ColumnNames.FECHANACIMIENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SEXO)
		p.SourceColumn = ColumnNames.SEXO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CATEGORIA)
		p.SourceColumn = ColumnNames.CATEGORIA
		p.SourceVersion = DataRowVersion.Current

	End Sub	
	#End Region	
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessor over the CODIGO column. GetString and SetString address the entity's
		''' current row by column name, so the ColumnNames constant, not the property name, is the
		''' key. Overridable, and the s_CODIGO setter writes through it.
		''' </summary>
		Public Overridable Property CODIGO As String
			Get
				Return Me.GetString(ColumnNames.CODIGO)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.CODIGO, Value)
			End Set
		End Property

		Public Overridable Property NOMBRE As String
			Get
				Return Me.GetString(ColumnNames.NOMBRE)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.NOMBRE, Value)
			End Set
		End Property

		Public Overridable Property CEDULA As String
			Get
				Return Me.GetString(ColumnNames.CEDULA)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.CEDULA, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime accessor over FECHAINGRESO. What GetDateTime returns for a null column is up to
		''' the base class, so a null check belongs with IsColumnNull or s_FECHAINGRESO.
		''' </summary>
		Public Overridable Property FECHAINGRESO As DateTime
			Get
				Return Me.GetDateTime(ColumnNames.FECHAINGRESO)
			End Get
			Set(ByVal Value As DateTime)
				Me.SetDateTime(ColumnNames.FECHAINGRESO, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal accessor over COMISION. As with the dates, a null column is best tested with
		''' IsColumnNull before reading this property.
		''' </summary>
		Public Overridable Property COMISION As Decimal
			Get
				Return Me.GetDecimal(ColumnNames.COMISION)
			End Get
			Set(ByVal Value As Decimal)
				Me.SetDecimal(ColumnNames.COMISION, Value)
			End Set
		End Property

		''' <summary>
		''' RECAUDO0, RECAUDO30, RECAUDO60 and RECAUDO90 are four separate Decimal columns, each
		''' with its own accessor following the same pattern.
		''' </summary>
		Public Overridable Property RECAUDO0 As Decimal
			Get
				Return Me.GetDecimal(ColumnNames.RECAUDO0)
			End Get
			Set(ByVal Value As Decimal)
				Me.SetDecimal(ColumnNames.RECAUDO0, Value)
			End Set
		End Property

		Public Overridable Property RECAUDO30 As Decimal
			Get
				Return Me.GetDecimal(ColumnNames.RECAUDO30)
			End Get
			Set(ByVal Value As Decimal)
				Me.SetDecimal(ColumnNames.RECAUDO30, Value)
			End Set
		End Property

		Public Overridable Property RECAUDO60 As Decimal
			Get
				Return Me.GetDecimal(ColumnNames.RECAUDO60)
			End Get
			Set(ByVal Value As Decimal)
				Me.SetDecimal(ColumnNames.RECAUDO60, Value)
			End Set
		End Property

		Public Overridable Property RECAUDO90 As Decimal
			Get
				Return Me.GetDecimal(ColumnNames.RECAUDO90)
			End Get
			Set(ByVal Value As Decimal)
				Me.SetDecimal(ColumnNames.RECAUDO90, Value)
			End Set
		End Property

		Public Overridable Property EMAIL As String
			Get
				Return Me.GetString(ColumnNames.EMAIL)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.EMAIL, Value)
			End Set
		End Property

		Public Overridable Property DIRECCION As String
			Get
				Return Me.GetString(ColumnNames.DIRECCION)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.DIRECCION, Value)
			End Set
		End Property

		Public Overridable Property TELEFONOS As String
			Get
				Return Me.GetString(ColumnNames.TELEFONOS)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.TELEFONOS, Value)
			End Set
		End Property

		Public Overridable Property CELULAR As String
			Get
				Return Me.GetString(ColumnNames.CELULAR)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.CELULAR, Value)
			End Set
		End Property

		Public Overridable Property BIPPER As String
			Get
				Return Me.GetString(ColumnNames.BIPPER)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.BIPPER, Value)
			End Set
		End Property

		Public Overridable Property CARGO As String
			Get
				Return Me.GetString(ColumnNames.CARGO)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.CARGO, Value)
			End Set
		End Property

		Public Overridable Property LOCALIZACION As String
			Get
				Return Me.GetString(ColumnNames.LOCALIZACION)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.LOCALIZACION, Value)
			End Set
		End Property

		Public Overridable Property CLASIFICACION As String
			Get
				Return Me.GetString(ColumnNames.CLASIFICACION)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.CLASIFICACION, Value)
			End Set
		End Property

		Public Overridable Property PERSONA As String
			Get
				Return Me.GetString(ColumnNames.PERSONA)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.PERSONA, Value)
			End Set
		End Property

		''' <summary>
		''' Second DateTime accessor, over FECHANACIMIENTO; it reads and writes in the same way as
		''' FECHAINGRESO.
		''' </summary>
		Public Overridable Property FECHANACIMIENTO As DateTime
			Get
				Return Me.GetDateTime(ColumnNames.FECHANACIMIENTO)
			End Get
			Set(ByVal Value As DateTime)
				Me.SetDateTime(ColumnNames.FECHANACIMIENTO, Value)
			End Set
		End Property

		Public Overridable Property SEXO As String
			Get
				Return Me.GetString(ColumnNames.SEXO)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.SEXO, Value)
			End Set
		End Property

		Public Overridable Property CATEGORIA As String
			Get
				Return Me.GetString(ColumnNames.CATEGORIA)
			End Get
			Set(ByVal Value As String)
				Me.SetString(ColumnNames.CATEGORIA, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String form of CODIGO, for text-based binding. A null column reads as String.Empty, and
		''' writing String.Empty stores null. VB's = operator treats Nothing as equal to
		''' String.Empty, so assigning Nothing also nulls the column.
		''' </summary>
		Public Overridable Property s_CODIGO As String
			Get
				If Me.IsColumnNull(ColumnNames.CODIGO) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.CODIGO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CODIGO)
				Else
					' SetStringAsString converts the text, and the result is assigned through the
					' Overridable CODIGO property. A derived override of CODIGO therefore also
					' sees writes made through s_CODIGO.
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
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NOMBRE)
				Else
					Me.NOMBRE = Me.SetStringAsString(ColumnNames.NOMBRE, value)
				End If
			End Set
		End Property

		Public Overridable Property s_CEDULA As String
			Get
				If Me.IsColumnNull(ColumnNames.CEDULA) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.CEDULA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CEDULA)
				Else
					Me.CEDULA = Me.SetStringAsString(ColumnNames.CEDULA, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Reads through GetDateTimeAsString. Writes parse the text in SetDateTimeAsString, a
		''' base-class method whose format rules decide which strings are accepted.
		''' </summary>
		Public Overridable Property s_FECHAINGRESO As String
			Get
				If Me.IsColumnNull(ColumnNames.FECHAINGRESO) Then
					Return String.Empty
				Else
					Return Me.GetDateTimeAsString(ColumnNames.FECHAINGRESO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FECHAINGRESO)
				Else
					' The parsed DateTime goes through the FECHAINGRESO property, not straight to
					' the column, so any override of that property applies.
					Me.FECHAINGRESO = Me.SetDateTimeAsString(ColumnNames.FECHAINGRESO, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Example: setting "" stores null, and a later read returns "". Any other text is
		''' converted by SetDecimalAsString and then assigned through COMISION.
		''' </summary>
		Public Overridable Property s_COMISION As String
			Get
				If Me.IsColumnNull(ColumnNames.COMISION) Then
					Return String.Empty
				Else
					Return Me.GetDecimalAsString(ColumnNames.COMISION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.COMISION)
				Else
					Me.COMISION = Me.SetDecimalAsString(ColumnNames.COMISION, value)
				End If
			End Set
		End Property

		''' <summary>
		''' The four RECAUDO string properties share this pattern: empty text maps to null, and
		''' other text is converted through SetDecimalAsString.
		''' </summary>
		Public Overridable Property s_RECAUDO0 As String
			Get
				If Me.IsColumnNull(ColumnNames.RECAUDO0) Then
					Return String.Empty
				Else
					Return Me.GetDecimalAsString(ColumnNames.RECAUDO0)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RECAUDO0)
				Else
					Me.RECAUDO0 = Me.SetDecimalAsString(ColumnNames.RECAUDO0, value)
				End If
			End Set
		End Property

		Public Overridable Property s_RECAUDO30 As String
			Get
				If Me.IsColumnNull(ColumnNames.RECAUDO30) Then
					Return String.Empty
				Else
					Return Me.GetDecimalAsString(ColumnNames.RECAUDO30)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RECAUDO30)
				Else
					Me.RECAUDO30 = Me.SetDecimalAsString(ColumnNames.RECAUDO30, value)
				End If
			End Set
		End Property

		Public Overridable Property s_RECAUDO60 As String
			Get
				If Me.IsColumnNull(ColumnNames.RECAUDO60) Then
					Return String.Empty
				Else
					Return Me.GetDecimalAsString(ColumnNames.RECAUDO60)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RECAUDO60)
				Else
					Me.RECAUDO60 = Me.SetDecimalAsString(ColumnNames.RECAUDO60, value)
				End If
			End Set
		End Property

		Public Overridable Property s_RECAUDO90 As String
			Get
				If Me.IsColumnNull(ColumnNames.RECAUDO90) Then
					Return String.Empty
				Else
					Return Me.GetDecimalAsString(ColumnNames.RECAUDO90)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RECAUDO90)
				Else
					Me.RECAUDO90 = Me.SetDecimalAsString(ColumnNames.RECAUDO90, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Empty text clears EMAIL to null instead of storing a zero-length string, so a null
		''' column and an empty input cannot be told apart through this property.
		''' </summary>
		Public Overridable Property s_EMAIL As String
			Get
				If Me.IsColumnNull(ColumnNames.EMAIL) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.EMAIL)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.EMAIL)
				Else
					Me.EMAIL = Me.SetStringAsString(ColumnNames.EMAIL, value)
				End If
			End Set
		End Property

		Public Overridable Property s_DIRECCION As String
			Get
				If Me.IsColumnNull(ColumnNames.DIRECCION) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.DIRECCION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DIRECCION)
				Else
					Me.DIRECCION = Me.SetStringAsString(ColumnNames.DIRECCION, value)
				End If
			End Set
		End Property

		Public Overridable Property s_TELEFONOS As String
			Get
				If Me.IsColumnNull(ColumnNames.TELEFONOS) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.TELEFONOS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TELEFONOS)
				Else
					Me.TELEFONOS = Me.SetStringAsString(ColumnNames.TELEFONOS, value)
				End If
			End Set
		End Property

		Public Overridable Property s_CELULAR As String
			Get
				If Me.IsColumnNull(ColumnNames.CELULAR) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.CELULAR)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CELULAR)
				Else
					Me.CELULAR = Me.SetStringAsString(ColumnNames.CELULAR, value)
				End If
			End Set
		End Property

		Public Overridable Property s_BIPPER As String
			Get
				If Me.IsColumnNull(ColumnNames.BIPPER) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.BIPPER)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.BIPPER)
				Else
					Me.BIPPER = Me.SetStringAsString(ColumnNames.BIPPER, value)
				End If
			End Set
		End Property

		Public Overridable Property s_CARGO As String
			Get
				If Me.IsColumnNull(ColumnNames.CARGO) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.CARGO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CARGO)
				Else
					Me.CARGO = Me.SetStringAsString(ColumnNames.CARGO, value)
				End If
			End Set
		End Property

		Public Overridable Property s_LOCALIZACION As String
			Get
				If Me.IsColumnNull(ColumnNames.LOCALIZACION) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.LOCALIZACION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.LOCALIZACION)
				Else
					Me.LOCALIZACION = Me.SetStringAsString(ColumnNames.LOCALIZACION, value)
				End If
			End Set
		End Property

		Public Overridable Property s_CLASIFICACION As String
			Get
				If Me.IsColumnNull(ColumnNames.CLASIFICACION) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.CLASIFICACION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CLASIFICACION)
				Else
					Me.CLASIFICACION = Me.SetStringAsString(ColumnNames.CLASIFICACION, value)
				End If
			End Set
		End Property

		Public Overridable Property s_PERSONA As String
			Get
				If Me.IsColumnNull(ColumnNames.PERSONA) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.PERSONA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.PERSONA)
				Else
					Me.PERSONA = Me.SetStringAsString(ColumnNames.PERSONA, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same date handling as s_FECHAINGRESO: an empty string or Nothing stores null, and other
		''' text is parsed by SetDateTimeAsString.
		''' </summary>
		Public Overridable Property s_FECHANACIMIENTO As String
			Get
				If Me.IsColumnNull(ColumnNames.FECHANACIMIENTO) Then
					Return String.Empty
				Else
					Return Me.GetDateTimeAsString(ColumnNames.FECHANACIMIENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FECHANACIMIENTO)
				Else
					Me.FECHANACIMIENTO = Me.SetDateTimeAsString(ColumnNames.FECHANACIMIENTO, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Empty text nulls SEXO. Non-empty text passes through SetStringAsString and the SEXO
		''' property, and its length is not checked against the VarChar(1) parameter here.
		''' </summary>
		Public Overridable Property s_SEXO As String
			Get
				If Me.IsColumnNull(ColumnNames.SEXO) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.SEXO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.SEXO)
				Else
					Me.SEXO = Me.SetStringAsString(ColumnNames.SEXO, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Last string-form accessor; it follows the same null-to-empty and empty-to-null mapping
		''' as the others, writing through CATEGORIA.
		''' </summary>
		Public Overridable Property s_CATEGORIA As String
			Get
				If Me.IsColumnNull(ColumnNames.CATEGORIA) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.CATEGORIA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CATEGORIA)
				Else
					Me.CATEGORIA = Me.SetStringAsString(ColumnNames.CATEGORIA, value)
				End If
			End Set
		End Property


	#End Region  	

End Class
