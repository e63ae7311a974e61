' Maps the TBLDEPARTAMENTOS table, with its CODIGO and NOMBRE columns, onto a MustInherit entity
' built on the dOOdads SqlClientEntity, so only a subclass can be instantiated. Reads go through
' LoadAll or LoadByPrimaryKey, which run stored procedures whose names join SchemaStoredProcedure
' with a fixed suffix. Writes use the three Get...Command overrides, which build SqlCommand
' objects with parameters bound to DataRow columns. Filters and aggregates are gathered through
' the lazily created Where and Aggregate clause objects, which push parameters into the entity's
' Query; FlushData drops both objects so the next use starts fresh. The Parameters, ColumnNames
' and PropertyNames classes supply the names and parameter shapes that all of these share.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

Public MustInherit Class _TBLDEPARTAMENTOS
    Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName both hold the bare table name; the class name with its leading
	''' underscore is used for neither.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "TBLDEPARTAMENTOS"
		Me.MappingName = "TBLDEPARTAMENTOS"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Collects WHERE conditions for the entity passed in, which is the owning instance when the
    ''' clause is reached through the Where property.
    ''' </summary>
    Public Class WhereClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created once per clause and then reused; the tear-off properties add a new parameter on
		''' every read, unlike the cached properties of WhereClause.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "TearOff's"
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub

		Public ReadOnly Property CODIGO() As WhereParameter
			Get
				' Each read builds a new Equal parameter and appends it to the query, so reading
				' TearOff.CODIGO twice adds two separate conditions on the column.
				Dim param As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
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


			Private _clause As WhereClause
		End Class
		#End Region

		''' <summary>
		''' Caches the first tear-off result, so later reads return the same parameter and the query
		''' holds only one CODIGO condition from this property until WhereClauseReset.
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
			''' The cached fields must be cleared together with the query's where list; otherwise a
			''' later read of CODIGO would hand back a parameter already removed from the query.
			''' </summary>
			Public Sub WhereClauseReset()

				_CODIGO_W = Nothing
				_NOMBRE_W = Nothing
				Me._entity.Query.FlushWhereParameters()

			End Sub

		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class

	''' <summary>
	''' Built on first access with Me as its entity and kept until FlushData sets the field back to
	''' Nothing.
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
	''' Mirrors WhereClause for aggregate parameters: named properties cache one parameter per
	''' column, TearOff adds a new one per read, and AggregateClauseReset clears both the cache and
	''' the query's aggregate list.
	''' </summary>
	Public Class AggregateClause


		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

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

			Public Sub AggregateClauseReset()

				_CODIGO_W = Nothing
				_NOMBRE_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

			End Sub

		Private _entity As BusinessEntity

		#Region "AggregateParameter TearOff's"
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub


		Public ReadOnly Property CODIGO() As AggregateParameter
			Get
				' Unlike the where tear-offs, no operand is given; the parameter carries only the
				' column name and its SqlParameter shape.
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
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


			Private _clause As AggregateClause
		End Class
		#End Region

		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffAggregateParameter = Nothing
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

	''' <summary>
	''' Adds nothing to the base behaviour; the where and aggregate clauses are left as they are.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' Dropping the clause objects first means the next Where or Aggregate read builds new ones, so
	''' cached parameters from before the flush are not reused.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub

	''' <summary>
	''' The procedure takes no arguments, so paramList stays Nothing; the returned Boolean is
	''' whatever LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean

		Dim paramList As ListDictionary = Nothing


		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDEPARTAMENTOSLoadAll]", paramList, CommandType.StoredProcedure)

	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

		Dim paramList As ListDictionary = New ListDictionary()
		paramList.Add(_TBLDEPARTAMENTOS.Parameters.CODIGO, CODIGO)


		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDEPARTAMENTOSLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property read returns a new SqlParameter, because a SqlParameter can belong to only
	''' one parameter collection at a time; the sizes are the VarChar lengths, 6 for CODIGO and 40
	''' for NOMBRE.
	''' </summary>
	Protected Class Parameters

		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 6)
			End Get
		End Property

		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 40)
			End Get
		End Property

	End Class
	#End Region

	#Region "ColumnNames"
	Public Class ColumnNames

		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"

		''' <summary>
		''' Builds the shared Hashtable on the first call. Column and property names are identical
		''' here, so CODIGO maps to CODIGO. An unknown name, or one in different case such as
		''' codigo, is not found and the function returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then

				ht = New Hashtable

				ht(CODIGO) = _TBLDEPARTAMENTOS.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLDEPARTAMENTOS.PropertyNames.NOMBRE

			End If

			Return CType(ht(columnName), String)

		End Function

		Shared Private ht As Hashtable = Nothing
	End Class
	#End Region

	#Region "PropertyNames"
	Public Class PropertyNames

		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"

		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = New Hashtable

				ht(CODIGO) = _TBLDEPARTAMENTOS.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLDEPARTAMENTOS.ColumnNames.NOMBRE

			End If

			Return CType(ht(propertyName), String)

		End Function

		Shared Private ht As Hashtable = Nothing
	End Class
	#End Region

	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ properties below, which expose each column as text, with a null column shown
	''' as an empty string.
	''' </summary>
	Public Class StringPropertyNames

		Public Const CODIGO As String = "s_CODIGO"
		Public Const NOMBRE As String = "s_NOMBRE"

	End Class
	#End Region

	#Region "Properties"
		''' <summary>
		''' Reads and writes go through the base GetString and SetString, keyed by the column name
		''' rather than the property name.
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


	#End Region

	#Region "String Properties"

		''' <summary>
		''' A null column reads as String.Empty. On set, VB string equality treats Nothing as equal
		''' to String.Empty, so assigning either one stores a database null instead of an empty
		''' string. Any other text goes through SetStringAsString and is then assigned through the
		''' typed CODIGO property.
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
					Return String.Empty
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
    ''' <summary>
    ''' Builds a new stored-procedure command on each call; CreateParameters binds every column to
    ''' the row's current value, so insert and update send the same two parameters.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As System.Data.IDbCommand

		Dim sc As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand

		sc.CommandType = System.Data.CommandType.StoredProcedure

		sc.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDEPARTAMENTOSInsert]"

		Call Me.CreateParameters(sc)

		Return sc

    End Function

    Protected Overrides Function GetUpdateCommand() As System.Data.IDbCommand

		Dim sc As SqlCommand = New SqlCommand

		sc.CommandType = CommandType.StoredProcedure

		sc.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDEPARTAMENTOSUpdate]"

		Call CreateParameters(sc)

		Return sc

    End Function

    ''' <summary>
    ''' Only the key is bound, so the delete procedure receives CODIGO alone, taken from the row's
    ''' Current version.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As System.Data.IDbCommand

		Dim sc As System.Data.SqlClient.SqlCommand = New SqlCommand

		sc.CommandType = System.Data.CommandType.StoredProcedure

		sc.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDEPARTAMENTOSDelete]"


		Dim p As SqlParameter

		p = sc.Parameters.Add(_TBLDEPARTAMENTOS.Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		Return sc

    End Function

    ''' <summary>
    ''' SourceColumn ties each parameter to a DataRow column so a data adapter can fill it for each
    ''' row; the parameters are added in the order CODIGO, then NOMBRE.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)

		Dim p As SqlParameter

		p = cmd.Parameters.Add(_TBLDEPARTAMENTOS.Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLDEPARTAMENTOS.Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current

    End Sub
	#End Region

End Class
