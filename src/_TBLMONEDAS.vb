' Binds the TBLMONEDAS table, whose CODIGO, NOMBRE, SIMBOLO and TASACAMBIO columns are all held as
' strings, to an abstract dOOdads SqlClientEntity from which a concrete subclass must derive.
' Loading runs stored procedures named from SchemaStoredProcedure plus a proc_TBLMONEDAS suffix.
' Saving relies on the insert, update and delete commands built here, whose parameters are tied to
' DataRow columns. Where and Aggregate hand out clause objects, created on first use, that add
' parameters to the entity's Query; those objects and their cached parameters last until FlushData
' or the matching reset method. ColumnNames, PropertyNames and Parameters keep column names,
' property names and SqlParameter shapes in one place for all of these.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

Public MustInherit Class _TBLMONEDAS
    Inherits SqlClientEntity

	''' <summary>
	''' Sets QuerySource and MappingName to the same table name before any clause or load can run.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "TBLMONEDAS"
		Me.MappingName = "TBLMONEDAS"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' One WhereClause per entity gathers equality conditions on the four columns; it keeps the
    ''' entity so it can reach that entity's Query.
    ''' </summary>
    Public Class WhereClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created lazily and kept for the clause's lifetime, so all tear-off reads share one
		''' TearOffWhereParameter.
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
				' A fresh Equal parameter is added to the Query on every read, so two reads give
				' two independent conditions on CODIGO.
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

		Public ReadOnly Property SIMBOLO() As WhereParameter
			Get
				Dim param As WhereParameter = New WhereParameter(ColumnNames.SIMBOLO, Parameters.SIMBOLO, WhereParameter.Operand.Equal)
				Me._clause._entity.Query.AddWhereParemeter(param)
				Return param
			End Get
		End Property

		''' <summary>
		''' TASACAMBIO is compared as VarChar(50) text, not as a number, because its parameter shape
		''' in Parameters is a string type.
		''' </summary>
		Public ReadOnly Property TASACAMBIO() As WhereParameter
			Get
				Dim param As WhereParameter = New WhereParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO, WhereParameter.Operand.Equal)
				Me._clause._entity.Query.AddWhereParemeter(param)
				Return param
			End Get
		End Property


			Private _clause As WhereClause
		End Class
		#End Region

		''' <summary>
		''' The first read stores the tear-off result in _CODIGO_W; every later read returns that
		''' same object, so repeated use changes one condition rather than adding another.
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

		Public ReadOnly Property SIMBOLO() As WhereParameter
			Get
				If _SIMBOLO_W Is Nothing Then
					_SIMBOLO_W = TearOff.SIMBOLO
				End If
				Return _SIMBOLO_W
			End Get
		End Property

		Public ReadOnly Property TASACAMBIO() As WhereParameter
			Get
				If _TASACAMBIO_W Is Nothing Then
					_TASACAMBIO_W = TearOff.TASACAMBIO
				End If
				Return _TASACAMBIO_W
			End Get
		End Property

		''' <summary>
		''' Each cache field stays Nothing until its named property is first read after creation or
		''' after the last reset.
		''' </summary>
		Private _CODIGO_W As WhereParameter = Nothing
		Private _NOMBRE_W As WhereParameter = Nothing
		Private _SIMBOLO_W As WhereParameter = Nothing
		Private _TASACAMBIO_W As WhereParameter = Nothing

			''' <summary>
			''' All four caches are cleared before the query's where list is flushed, keeping cache
			''' and query in step; clearing only the query would leave _SIMBOLO_W, for instance,
			''' pointing at a condition that no longer takes part.
			''' </summary>
			Public Sub WhereClauseReset()

				_CODIGO_W = Nothing
				_NOMBRE_W = Nothing
				_SIMBOLO_W = Nothing
				_TASACAMBIO_W = Nothing
				Me._entity.Query.FlushWhereParameters()

			End Sub

		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class

	''' <summary>
	''' Returns the same WhereClause until FlushData clears _whereClause, so conditions built
	''' through it accumulate across calls.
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
	''' Works like WhereClause but for AggregateParameter objects added through
	''' AddAggregateParameter, with one cached parameter per column and a TearOff for extra ones.
	''' </summary>
	Public Class AggregateClause


		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Cached after the first read; it is cleared by AggregateClauseReset, or dropped with the
		''' whole clause when FlushData runs.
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

		Public ReadOnly Property SIMBOLO() As AggregateParameter
			Get
				If _SIMBOLO_W Is Nothing Then
					_SIMBOLO_W = TearOff.SIMBOLO
				End If
				Return _SIMBOLO_W
			End Get
		End Property

		Public ReadOnly Property TASACAMBIO() As AggregateParameter
			Get
				If _TASACAMBIO_W Is Nothing Then
					_TASACAMBIO_W = TearOff.TASACAMBIO
				End If
				Return _TASACAMBIO_W
			End Get
		End Property

		Private _CODIGO_W As AggregateParameter = Nothing
		Private _NOMBRE_W As AggregateParameter = Nothing
		Private _SIMBOLO_W As AggregateParameter = Nothing
		Private _TASACAMBIO_W As AggregateParameter = Nothing

			''' <summary>
			''' Resets the four caches and the query's aggregate list together, in the same way as
			''' WhereClauseReset.
			''' </summary>
			Public Sub AggregateClauseReset()

				_CODIGO_W = Nothing
				_NOMBRE_W = Nothing
				_SIMBOLO_W = Nothing
				_TASACAMBIO_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

			End Sub

		Private _entity As BusinessEntity

		#Region "AggregateParameter TearOff's"
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub


		''' <summary>
		''' No operand is passed when building an aggregate parameter, and each read still appends a
		''' new one to the Query.
		''' </summary>
		Public ReadOnly Property CODIGO() As AggregateParameter
			Get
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

		Public ReadOnly Property SIMBOLO() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.SIMBOLO, Parameters.SIMBOLO)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property TASACAMBIO() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property


			Private _clause As AggregateClause
		End Class
		#End Region

		''' <summary>
		''' Created on demand with this clause as its owner, so tear-off parameters reach the same
		''' entity Query as the cached ones.
		''' </summary>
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

	''' <summary>
	''' Constructed with Me on first read; FlushData resets the field, so a following read starts a
	''' new clause with empty caches.
	''' </summary>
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
	''' Delegates straight to the base class without touching either clause.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' The clause fields are cleared before MyBase.FlushData, so no cached WhereParameter or
	''' AggregateParameter outlives the flush.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub

	''' <summary>
	''' paramList is Nothing because the load-all procedure takes no arguments; the result is the
	''' Boolean returned by LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean

		Dim paramList As ListDictionary = Nothing


		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLMONEDASLoadAll]", paramList, CommandType.StoredProcedure)

	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

		Dim paramList As ListDictionary = New ListDictionary()
		paramList.Add(_TBLMONEDAS.Parameters.CODIGO, CODIGO)


		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLMONEDASLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property constructs a new SqlParameter on every read, because ADO.NET lets a parameter
	''' sit in only one collection; this class adds them both to LoadByPrimaryKey's list and to
	''' command parameter collections.
	''' </summary>
	Protected Class Parameters

		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 2)
			End Get
		End Property

		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 30)
			End Get
		End Property

		Public Shared ReadOnly Property SIMBOLO As SqlParameter
			Get
				Return New SqlParameter("@SIMBOLO", SqlDbType.VarChar, 3)
			End Get
		End Property

		''' <summary>
		''' TASACAMBIO is declared as VarChar with size 50, so any value sent through this shape is
		''' text.
		''' </summary>
		Public Shared ReadOnly Property TASACAMBIO As SqlParameter
			Get
				Return New SqlParameter("@TASACAMBIO", SqlDbType.VarChar, 50)
			End Get
		End Property

	End Class
	#End Region

	#Region "ColumnNames"
	Public Class ColumnNames

		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const SIMBOLO As String = "SIMBOLO"
		Public Const TASACAMBIO As String = "TASACAMBIO"

		''' <summary>
		''' The lookup table is built once, on the first call, and is shared by all instances. Names
		''' are equal on both sides, so SIMBOLO maps to SIMBOLO, while a name outside the four, or
		''' in different letter case, yields Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then

				ht = New Hashtable

				ht(CODIGO) = _TBLMONEDAS.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLMONEDAS.PropertyNames.NOMBRE
				ht(SIMBOLO) = _TBLMONEDAS.PropertyNames.SIMBOLO
				ht(TASACAMBIO) = _TBLMONEDAS.PropertyNames.TASACAMBIO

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
		Public Const SIMBOLO As String = "SIMBOLO"
		Public Const TASACAMBIO As String = "TASACAMBIO"

		''' <summary>
		''' Inverse of ColumnNames.ToPropertyName, with its own shared Hashtable filled on first
		''' use; lookups are case-sensitive and a missing key returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = New Hashtable

				ht(CODIGO) = _TBLMONEDAS.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLMONEDAS.ColumnNames.NOMBRE
				ht(SIMBOLO) = _TBLMONEDAS.ColumnNames.SIMBOLO
				ht(TASACAMBIO) = _TBLMONEDAS.ColumnNames.TASACAMBIO

			End If

			Return CType(ht(propertyName), String)

		End Function

		Shared Private ht As Hashtable = Nothing
	End Class
	#End Region

	#Region "StringPropertyNames"
	''' <summary>
	''' Holds the names of the s_ text properties, one per column, each with an s_ prefix.
	''' </summary>
	Public Class StringPropertyNames

		Public Const CODIGO As String = "s_CODIGO"
		Public Const NOMBRE As String = "s_NOMBRE"
		Public Const SIMBOLO As String = "s_SIMBOLO"
		Public Const TASACAMBIO As String = "s_TASACAMBIO"

	End Class
	#End Region

	#Region "Properties"
		''' <summary>
		''' Typed access keyed by ColumnNames, through the base GetString and SetString.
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

		Public Overridable Property SIMBOLO As String
			Get
				Return MyBase.GetString(ColumnNames.SIMBOLO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.SIMBOLO, Value)
			End Set
		End Property

		''' <summary>
		''' TASACAMBIO is exposed as String like the other columns, matching its VarChar parameter.
		''' </summary>
		Public Overridable Property TASACAMBIO As String
			Get
				Return MyBase.GetString(ColumnNames.TASACAMBIO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.TASACAMBIO, Value)
			End Set
		End Property


	#End Region

	#Region "String Properties"

		''' <summary>
		''' The getter checks IsColumnNull first, so a null CODIGO reads as String.Empty and
		''' GetStringAsString is not reached.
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

		Public Overridable Property s_SIMBOLO As String
			Get
				If Me.IsColumnNull(ColumnNames.SIMBOLO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.SIMBOLO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.SIMBOLO)
				Else
					Me.SIMBOLO = MyBase.SetStringAsString(ColumnNames.SIMBOLO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Setting "" or Nothing marks TASACAMBIO as null, because VB's = treats both as equal to
		''' String.Empty; any other text, such as "1.25", passes through SetStringAsString and is
		''' then assigned through the typed TASACAMBIO property.
		''' </summary>
		Public Overridable Property s_TASACAMBIO As String
			Get
				If Me.IsColumnNull(ColumnNames.TASACAMBIO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.TASACAMBIO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.TASACAMBIO)
				Else
					Me.TASACAMBIO = MyBase.SetStringAsString(ColumnNames.TASACAMBIO, Value)
				End If
			End Set
		End Property


	#End Region

	#Region "Where Clause"
    ''' <summary>
    ''' Insert and update differ only in the procedure name; both use CreateParameters for all four
    ''' columns.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As System.Data.IDbCommand

		Dim sc As System.Data.SqlClient.SqlCommand = New System.Data.SqlClient.SqlCommand

		sc.CommandType = System.Data.CommandType.StoredProcedure

		sc.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMONEDASInsert]"

		Call Me.CreateParameters(sc)

		Return sc

    End Function

    Protected Overrides Function GetUpdateCommand() As System.Data.IDbCommand

		Dim sc As SqlCommand = New SqlCommand

		sc.CommandType = CommandType.StoredProcedure

		sc.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMONEDASUpdate]"

		Call CreateParameters(sc)

		Return sc

    End Function

    Protected Overrides Function GetDeleteCommand() As System.Data.IDbCommand

		Dim sc As System.Data.SqlClient.SqlCommand = New SqlCommand

		sc.CommandType = System.Data.CommandType.StoredProcedure

		sc.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMONEDASDelete]"


		Dim p As SqlParameter

		p = sc.Parameters.Add(_TBLMONEDAS.Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		Return sc

    End Function

    ''' <summary>
    ''' Each of the four parameters gets a SourceColumn and a SourceVersion so an adapter can pull
    ''' values from each changed DataRow; adding a column to the table means adding a block here as
    ''' well as in Parameters and ColumnNames.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)

		Dim p As SqlParameter

		p = cmd.Parameters.Add(_TBLMONEDAS.Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMONEDAS.Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMONEDAS.Parameters.SIMBOLO)
		p.SourceColumn = ColumnNames.SIMBOLO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMONEDAS.Parameters.TASACAMBIO)
		p.SourceColumn = ColumnNames.TASACAMBIO
		p.SourceVersion = DataRowVersion.Current

    End Sub
	#End Region

End Class
