' Data-access entity for the TBLFIGURAS table, built on the dOOdads SqlClientEntity base. It loads
' rows through stored procedures and exposes the three columns as typed properties and as string
' properties. It also supplies insert, update and delete commands whose parameters are bound to
' row columns. Where and Aggregate lazily create clause objects that register WhereParameter and
' AggregateParameter entries on the entity's Query, and FlushData discards both so the next access
' starts fresh. Nested classes hold the column names, property names and SqlParameter factories,
' so loads, filters and commands share one set of names and SQL types.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so only a derived class is instantiated; it inherits the loading,
''' property, clause and command members below.
''' </summary>
Public MustInherit Class _TBLFIGURAS
	Inherits SqlClientEntity

    ''' <summary>
    ''' Both the query source and the mapping name are the same table name, so reads and writes
    ''' address one table.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "TBLFIGURAS"
        Me.MappingName = "TBLFIGURAS"
    End Sub

	'=================================================================
	'  Public Overrides Sub AddNew()
	'=================================================================
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' The cached clause objects are dropped before the base flush, so cached parameters from an
	''' earlier query are not reused; Where and Aggregate build new clause objects on their next
	''' access.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	' ############################################################################################################################
	' ######################################	BEGIN BASIC GET'S BY PRIMARY KEY ; NO JOIN'S		########################################
	' ############################################################################################################################

	
	'=================================================================
	'  	Public Function LoadAll() As Boolean
	'=================================================================
	'  Loads all of the records in the database, and sets the currentRow to the first row
	'=================================================================
	Public Function LoadAll() As Boolean
	
    	' A Nothing parameter list calls the procedure with no arguments.
    	Dim parameters As ListDictionary = Nothing
    	
		
    	' The procedure name is prefixed with SchemaStoredProcedure and wrapped in brackets; the
    	' same naming is used by the insert, update and delete commands.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLFIGURASLoadAll]", parameters, CommandType.StoredProcedure)

	End Function

	' Persistence by Primary Key
	'=================================================================
	'  	Public Overridable Function LoadByPrimaryKey() As Boolean
	'=================================================================
	'  	Loads a single row of via the primary key stored procedure
	'=================================================================
	Public Overridable Function LoadByPrimaryKey( _
	            ByVal CODIGO As String) As Boolean

		' The dictionary key is a fresh SqlParameter from Parameters.CODIGO (VarChar, length 3),
		' and the value is the code passed in.
		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_TBLFIGURAS.Parameters.CODIGO, CODIGO)
				
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLFIGURASLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
		
	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every access, so no two commands or conditions
	''' share one instance; a SqlParameter cannot sit in two parameter collections at once.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property PORCENTAJE As SqlParameter
			Get
				' Size 0 is given for the decimal; precision and scale are not set here.
				Return New SqlParameter("@PORCENTAJE", SqlDbType.Decimal, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Holds the database column names and a lookup from column name to property name.
	''' </summary>
	Public class ColumnNames
		
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const PORCENTAJE As String = "PORCENTAJE"

		''' <summary>
		''' The lookup table is built on the first call and kept in the shared field. An unknown
		''' name finds no entry, so the result is Nothing. With the names shown, each column maps to
		''' the identical property name.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(CODIGO) = _TBLFIGURAS.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLFIGURAS.PropertyNames.NOMBRE
				ht(PORCENTAJE) = _TBLFIGURAS.PropertyNames.PORCENTAJE

			End If
			
			Return CType(ht(columnName), string)
			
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
		''' Reverse of ColumnNames.ToPropertyName, built lazily the same way; an unknown property
		''' name also yields Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(CODIGO) = _TBLFIGURAS.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLFIGURAS.ColumnNames.NOMBRE
				ht(PORCENTAJE) = _TBLFIGURAS.ColumnNames.PORCENTAJE

			End If
			
			Return CType(ht(propertyName), string)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the string-typed wrapper properties, which are the property names prefixed with
	''' "s_".
	''' </summary>
	Public class StringPropertyNames
		
        Public Const CODIGO As String = "s_CODIGO"
        Public Const NOMBRE As String = "s_NOMBRE"
        Public Const PORCENTAJE As String = "s_PORCENTAJE"

	End Class	
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessors read and write the current row through the base getters and setters,
		''' keyed by column name.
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


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' In these string wrappers a null column reads as String.Empty, and assigning String.Empty
		''' stores a null instead of empty text. Setting s_CODIGO = "" therefore leaves the key
		''' column null.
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
					Me.SetColumnNull(ColumnNames.CODIGO)
				Else
					' The value returned by SetStringAsString is written through the typed
					' property, so it takes the same path as a direct assignment to CODIGO.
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
					Me.SetColumnNull(ColumnNames.NOMBRE)
				Else
					Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_PORCENTAJE As String
			Get
				If Me.IsColumnNull(ColumnNames.PORCENTAJE) Then
					Return String.Empty
				Else
					' The decimal is returned as text by the base; a null column never reaches
					' this call because of the check above.
					Return MyBase.GetDecimalAsString(ColumnNames.PORCENTAJE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.PORCENTAJE)
				Else
					' Text such as "12.5" is converted by SetDecimalAsString and then assigned
					' through PORCENTAJE; how unparsable text is handled rests with the base
					' method.
					Me.PORCENTAJE = MyBase.SetDecimalAsString(ColumnNames.PORCENTAJE, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filter conditions on the owning entity's Query, one lazily cached
    ''' WhereParameter per column.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' One TearOffWhereParameter is created per clause and then reused.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        ''' <summary>
        ''' Unlike the cached properties of WhereClause, each property read here creates and
        ''' registers a new condition. Reading TearOff.NOMBRE twice adds two conditions on NOMBRE,
        ''' which lets one column be filtered more than once.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
	
			Public ReadOnly Property CODIGO() As WhereParameter
				Get
					' The condition carries the column name, a fresh SqlParameter for its type and
					' the Equal operand.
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
		
		''' <summary>
		''' The first read registers a condition through TearOff; later reads return the same
		''' instance, so repeated access adds no duplicate conditions.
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
		''' Both the cached parameters and the query's where list are cleared. Clearing only the
		''' cache would leave old conditions in the query, and clearing only the query would let the
		''' cache return parameters that are no longer registered.
		''' </summary>
		Public Sub WhereClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_PORCENTAJE_W = Nothing
			Me._entity.Query.FlushWhereParameters()
	
		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class	


	#End Region	

	#Region "Aggregate Clause"
    ''' <summary>
    ''' Same pattern as WhereClause, but it registers AggregateParameter entries on the Query and
    ''' sets no operand.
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

        ''' <summary>
        ''' As with the where tear-off, each property read here adds a new aggregate entry for that
        ''' column.
        ''' </summary>
        Public Class TearOffAggregateParameter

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

			Public ReadOnly Property PORCENTAJE() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PORCENTAJE, Parameters.PORCENTAJE)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' Cached on first read, so the column gets a single aggregate entry however often this is
		''' read.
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
		''' The cache and the query's aggregate list are reset together, for the same reason as
		''' WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_PORCENTAJE_W = Nothing
			Me._entity.Query.FlushAggregateParameters()
	
		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	


	#End Region	
	
	''' <summary>
	''' Created on first access to Where and discarded by FlushData.
	''' </summary>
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
				_aggregateClause = new AggregateClause(Me)
			End If
			Return _aggregateClause
		End Get
	End Property
	
	''' <summary>
	''' All three columns are bound as parameters by CreateParameters; each is filled from the
	''' Current version of the row being saved.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFIGURASInsert]" 
	
		CreateParameters(cmd) 
	
		Return cmd
	  
	End Function
	
	''' <summary>
	''' Uses the same parameters as insert, so CODIGO is sent with its Current value and the
	''' procedure receives no separate original key.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFIGURASUpdate]" 
	
		CreateParameters(cmd) 
	
		Return cmd
	  
	End Function
	
	''' <summary>
	''' Deletion needs only the key, so just the CODIGO parameter is bound.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFIGURASDelete]" 
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	  
	End Function	
	
	''' <summary>
	''' Adds one parameter per column and ties it to its source column. For stored procedure
	''' commands SqlClient matches parameters by name, so the order here does not have to follow the
	''' procedure's declaration.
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
	
End Class
