' Maps the ConfigPlanCredito table onto a dOOdads entity. It loads rows through stored procedures,
' exposes the eight columns as typed and string properties, and supplies the insert, update and
' delete commands asked for by the base class. Column and property name constants are shared by
' every part, so the properties, query parameters and command parameters all use the same column
' strings. Query filters and aggregates are built by fetching parameter objects from the Where and
' Aggregate clauses, which register them on the entity's Query as they are fetched. FlushData
' drops both clauses, so the next use starts with an empty cache.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Every data access here goes through inherited members (GetString, SetDecimal, LoadFromSql,
''' Query, IsColumnNull), always keyed by the column name constants declared below; being
''' MustInherit, it is only used through a subclass.
''' </summary>
Public MustInherit Class _ConfigPlanCredito
	Inherits SqlClientEntity
 
	Public Sub New() 
		' Both names point at the same table, so queries and mapping go to one source.
		Me.QuerySource = "ConfigPlanCredito"
		Me.MappingName = "ConfigPlanCredito"
	End Sub

	'=================================================================
	'  Public Overrides Sub AddNew()
	'=================================================================
	Public Overrides Sub AddNew()
		' Adds nothing beyond the base call; a subclass can still override it further.
		MyBase.AddNew()
				
	End Sub
	
	Public Overrides Sub FlushData()
		' Clearing both clause caches before the base flush means the next Where or Aggregate
		' access builds a new clause whose cached parameter slots are all empty, instead of
		' handing back parameter objects cached before the flush.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	Public Function LoadAll() As Boolean
	
		' The load-all procedure is called with a null parameter list, since it takes no
		' arguments.
		Dim parameters As ListDictionary = Nothing
		
    
		' The procedure name is the schema prefix plus the table-specific name, enclosed in one
		' pair of brackets; the Boolean result is whatever LoadFromSql returns.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ConfigPlanCreditoLoadAll]", parameters)
		
	End Function

	''' <summary>
	''' Loads the row whose Codigo matches the key; the key parameter is declared VarChar of size 2,
	''' so keys are expected to fit in two characters.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(Codigo As String) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' Parameters.Codigo builds a new SqlParameter on each call, so this dictionary holds its
		' own parameter object as the key, with the key value as its value.
		parameters.Add(_ConfigPlanCredito.Parameters.Codigo, Codigo)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ConfigPlanCreditoLoadByPrimaryKey]", parameters)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property returns a brand-new SqlParameter, because ADO.NET lets one parameter belong
	''' to only one parameter collection at a time; a single shared instance used by the load,
	''' where, aggregate and save commands would make the second Add throw. Sizes follow the column
	''' widths, e.g. 2 for Codigo and 20 for the two account columns.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Codigo As SqlParameter
			Get
				Return New SqlParameter("@Codigo", SqlDbType.VarChar, 2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nombre As SqlParameter
			Get
				Return New SqlParameter("@Nombre", SqlDbType.VarChar, 255)
			End Get
		End Property
		
		Public Shared ReadOnly Property Interes As SqlParameter
			Get
				Return New SqlParameter("@Interes", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property InteresMora As SqlParameter
			Get
				Return New SqlParameter("@InteresMora", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CuentaBanco As SqlParameter
			Get
				Return New SqlParameter("@CuentaBanco", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property CuentaContable As SqlParameter
			Get
				Return New SqlParameter("@CuentaContable", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Vendedor As SqlParameter
			Get
				Return New SqlParameter("@Vendedor", SqlDbType.Char, 4)
			End Get
		End Property
		
		Public Shared ReadOnly Property Meses As SqlParameter
			Get
				Return New SqlParameter("@Meses", SqlDbType.Decimal, 0)
			End Get
		End Property
		
	End Class
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Database column names; ToPropertyName maps each one to the property with the same spelling,
	''' so its table is an identity map.
	''' </summary>
	Public class ColumnNames
		
		Public Const Codigo As String = "Codigo"
		Public Const Nombre As String = "Nombre"
		Public Const Interes As String = "Interes"
		Public Const InteresMora As String = "InteresMora"
		Public Const CuentaBanco As String = "CuentaBanco"
		Public Const CuentaContable As String = "CuentaContable"
		Public Const Vendedor As String = "Vendedor"
		Public Const Meses As String = "Meses"

		''' <summary>
		''' Fills a shared table on the first call only. A name that is not one of the eight columns
		''' is not a key, so the Hashtable gives Nothing and the function returns Nothing rather
		''' than throwing. Example: ToPropertyName("Meses") returns "Meses", while
		''' ToPropertyName("meses") returns Nothing because the string keys are compared
		''' case-sensitively.
		''' </summary>
		Shared Public Function ToPropertyName(columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				' Inside this class the bare names resolve to the ColumnNames constants, so key
				' and value are the same string.
				ht(Codigo) = ColumnNames.Codigo
				ht(Nombre) = ColumnNames.Nombre
				ht(Interes) = ColumnNames.Interes
				ht(InteresMora) = ColumnNames.InteresMora
				ht(CuentaBanco) = ColumnNames.CuentaBanco
				ht(CuentaContable) = ColumnNames.CuentaContable
				ht(Vendedor) = ColumnNames.Vendedor
				ht(Meses) = ColumnNames.Meses
				
			End If
			
			Return CType(ht(columnName),String)
			
		End Function
		
		''' <summary>
		''' Shared by all instances and stays Nothing until the first lookup fills it.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names mirror the column names one to one; ToColumnName is the reverse lookup of
	''' ToPropertyName.
	''' </summary>
	Public class PropertyNames
		
		Public Const Codigo As String = "Codigo"
		Public Const Nombre As String = "Nombre"
		Public Const Interes As String = "Interes"
		Public Const InteresMora As String = "InteresMora"
		Public Const CuentaBanco As String = "CuentaBanco"
		Public Const CuentaContable As String = "CuentaContable"
		Public Const Vendedor As String = "Vendedor"
		Public Const Meses As String = "Meses"

		''' <summary>
		''' Same lazy scheme as ToPropertyName with its own shared table; an unknown name, including
		''' an s_ name from StringPropertyNames, yields Nothing.
		''' </summary>
		Shared Public Function ToColumnName(propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
	
				' Values are taken from ColumnNames explicitly, so a column renamed there is
				' picked up here while the keys stay the property names.
				ht(Codigo) = _ConfigPlanCredito.ColumnNames.Codigo
				ht(Nombre) = _ConfigPlanCredito.ColumnNames.Nombre
				ht(Interes) = _ConfigPlanCredito.ColumnNames.Interes
				ht(InteresMora) = _ConfigPlanCredito.ColumnNames.InteresMora
				ht(CuentaBanco) = _ConfigPlanCredito.ColumnNames.CuentaBanco
				ht(CuentaContable) = _ConfigPlanCredito.ColumnNames.CuentaContable
				ht(Vendedor) = _ConfigPlanCredito.ColumnNames.Vendedor
				ht(Meses) = _ConfigPlanCredito.ColumnNames.Meses

			End If
			
			Return CType(ht(propertyName),String)
			
		End Function

		Shared Private ht As Hashtable = Nothing
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, each the property name prefixed with s_; these names are
	''' not keys in either lookup table above.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Codigo As String = "s_Codigo"
		Public Const Nombre As String = "s_Nombre"
		Public Const Interes As String = "s_Interes"
		Public Const InteresMora As String = "s_InteresMora"
		Public Const CuentaBanco As String = "s_CuentaBanco"
		Public Const CuentaContable As String = "s_CuentaContable"
		Public Const Vendedor As String = "s_Vendedor"
		Public Const Meses As String = "s_Meses"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessors read and write the current row through the base, keyed by the column
		''' constant; the s_ properties further down are the null-aware string counterparts.
		''' </summary>
		Public Overridable Property Codigo As String
			Get
				Return MyBase.GetString(ColumnNames.Codigo)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Codigo, Value)
			End Set
		End Property

		Public Overridable Property Nombre As String
			Get
				Return MyBase.GetString(ColumnNames.Nombre)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Nombre, Value)
			End Set
		End Property

		Public Overridable Property Interes As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Interes)
			End Get
			Set(Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Interes, Value)
			End Set
		End Property

		Public Overridable Property InteresMora As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.InteresMora)
			End Get
			Set(Value As Decimal)
				MyBase.SetDecimal(ColumnNames.InteresMora, Value)
			End Set
		End Property

		Public Overridable Property CuentaBanco As String
			Get
				Return MyBase.GetString(ColumnNames.CuentaBanco)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.CuentaBanco, Value)
			End Set
		End Property

		Public Overridable Property CuentaContable As String
			Get
				Return MyBase.GetString(ColumnNames.CuentaContable)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.CuentaContable, Value)
			End Set
		End Property

		Public Overridable Property Vendedor As String
			Get
				Return MyBase.GetString(ColumnNames.Vendedor)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Vendedor, Value)
			End Set
		End Property

		Public Overridable Property Meses As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Meses)
			End Get
			Set(Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Meses, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String forms: a database null reads as String.Empty, and assigning String.Empty writes a
		''' null, so an empty string cannot be stored as a value through these properties.
		''' </summary>
		Public Overridable Property s_Codigo As String
			Get
				If Me.IsColumnNull(ColumnNames.Codigo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Codigo)
				End If
			End Get
			Set(Value As String)
				' VB's = treats a Nothing string as equal to String.Empty, so assigning Nothing
				' also nulls the column.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Codigo)
				Else
					' The result of SetStringAsString is written back through the typed Codigo
					' property, so a subclass override of Codigo also sees values that were set as
					' strings.
					Me.Codigo = MyBase.SetStringAsString(ColumnNames.Codigo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Nombre As String
			Get
				If Me.IsColumnNull(ColumnNames.Nombre) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Nombre)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Nombre)
				Else
					Me.Nombre = MyBase.SetStringAsString(ColumnNames.Nombre, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Null is checked before GetDecimalAsString is called, so a null Interes never reaches the
		''' decimal-to-string conversion.
		''' </summary>
		Public Overridable Property s_Interes As String
			Get
				If Me.IsColumnNull(ColumnNames.Interes) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Interes)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Interes)
				Else
					' SetDecimalAsString converts the text to the Decimal that is then assigned
					' through Interes: s_Interes = "12.5" ends as Interes = 12.5D, while "" sets
					' the column null instead.
					Me.Interes = MyBase.SetDecimalAsString(ColumnNames.Interes, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_InteresMora As String
			Get
				If Me.IsColumnNull(ColumnNames.InteresMora) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.InteresMora)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.InteresMora)
				Else
					Me.InteresMora = MyBase.SetDecimalAsString(ColumnNames.InteresMora, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CuentaBanco As String
			Get
				If Me.IsColumnNull(ColumnNames.CuentaBanco) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CuentaBanco)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CuentaBanco)
				Else
					Me.CuentaBanco = MyBase.SetStringAsString(ColumnNames.CuentaBanco, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CuentaContable As String
			Get
				If Me.IsColumnNull(ColumnNames.CuentaContable) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CuentaContable)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CuentaContable)
				Else
					Me.CuentaContable = MyBase.SetStringAsString(ColumnNames.CuentaContable, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Vendedor As String
			Get
				If Me.IsColumnNull(ColumnNames.Vendedor) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Vendedor)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Vendedor)
				Else
					Me.Vendedor = MyBase.SetStringAsString(ColumnNames.Vendedor, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Meses is Decimal like the rate columns, so text such as "12" is stored as a Decimal, not
		''' an integer.
		''' </summary>
		Public Overridable Property s_Meses As String
			Get
				If Me.IsColumnNull(ColumnNames.Meses) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Meses)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Meses)
				Else
					Me.Meses = MyBase.SetDecimalAsString(ColumnNames.Meses, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Created on first access and cached until FlushData clears it; reading properties of the
    ''' returned clause adds conditions to this entity's Query.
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

	Public Class WhereClause

        ''' <summary>
        ''' Keeps the entity so the tear-off factory can reach its Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' One tear-off per clause; unlike the cached properties below, each property fetched from
        ''' it registers a new WhereParameter on every access.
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
		''' The first read takes a parameter from TearOff, which registers it on the Query; later
		''' reads return that same object. Reading Where.Codigo repeatedly therefore sets one
		''' condition instead of adding duplicates. To put two conditions on one column, such as two
		''' bounds on Interes, fetch the second one from TearOff.Interes.
		''' </summary>
		Public ReadOnly Property Codigo() As WhereParameter 
			Get
				If _Codigo_W Is Nothing Then
					_Codigo_W = TearOff.Codigo
				End If
				Return _Codigo_W
			End Get
		End Property

		Public ReadOnly Property Nombre() As WhereParameter 
			Get
				If _Nombre_W Is Nothing Then
					_Nombre_W = TearOff.Nombre
				End If
				Return _Nombre_W
			End Get
		End Property

		Public ReadOnly Property Interes() As WhereParameter 
			Get
				If _Interes_W Is Nothing Then
					_Interes_W = TearOff.Interes
				End If
				Return _Interes_W
			End Get
		End Property

		Public ReadOnly Property InteresMora() As WhereParameter 
			Get
				If _InteresMora_W Is Nothing Then
					_InteresMora_W = TearOff.InteresMora
				End If
				Return _InteresMora_W
			End Get
		End Property

		Public ReadOnly Property CuentaBanco() As WhereParameter 
			Get
				If _CuentaBanco_W Is Nothing Then
					_CuentaBanco_W = TearOff.CuentaBanco
				End If
				Return _CuentaBanco_W
			End Get
		End Property

		Public ReadOnly Property CuentaContable() As WhereParameter 
			Get
				If _CuentaContable_W Is Nothing Then
					_CuentaContable_W = TearOff.CuentaContable
				End If
				Return _CuentaContable_W
			End Get
		End Property

		Public ReadOnly Property Vendedor() As WhereParameter 
			Get
				If _Vendedor_W Is Nothing Then
					_Vendedor_W = TearOff.Vendedor
				End If
				Return _Vendedor_W
			End Get
		End Property

		Public ReadOnly Property Meses() As WhereParameter 
			Get
				If _Meses_W Is Nothing Then
					_Meses_W = TearOff.Meses
				End If
				Return _Meses_W
			End Get
		End Property

        ''' <summary>
        ''' One cache slot per column; Nothing means no condition has been taken for that column
        ''' yet.
        ''' </summary>
        Private _Codigo_W As WhereParameter = Nothing
        Private _Nombre_W As WhereParameter = Nothing
        Private _Interes_W As WhereParameter = Nothing
        Private _InteresMora_W As WhereParameter = Nothing
        Private _CuentaBanco_W As WhereParameter = Nothing
        Private _CuentaContable_W As WhereParameter = Nothing
        Private _Vendedor_W As WhereParameter = Nothing
        Private _Meses_W As WhereParameter = Nothing

		''' <summary>
		''' Both steps are needed. Clearing only the slots would leave the old parameters registered
		''' on the Query. Flushing only the Query would let the slots hand back parameters that are
		''' no longer registered, because a cached slot is never added again.
		''' </summary>
		Public Sub WhereClauseReset()

		_Codigo_W = Nothing
		_Nombre_W = Nothing
		_Interes_W = Nothing
		_InteresMora_W = Nothing
		_CuentaBanco_W = Nothing
		_CuentaContable_W = Nothing
		_Vendedor_W = Nothing
		_Meses_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Private, yet reachable from TearOffWhereParameter, because a nested class can use the
		''' private members of the class that contains it.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter

		''' <summary>
		''' Builds a fresh WhereParameter per access, pairing the column name with a new
		''' SqlParameter, and adds it to the entity's Query before returning it.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Codigo, Parameters.Codigo)
					' Registration happens inside the getter, so merely reading this property
					' changes the query even when the result is ignored.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nombre() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nombre, Parameters.Nombre)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Interes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Interes, Parameters.Interes)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property InteresMora() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.InteresMora, Parameters.InteresMora)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CuentaBanco() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CuentaBanco, Parameters.CuentaBanco)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CuentaContable() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CuentaContable, Parameters.CuentaContable)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Vendedor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Vendedor, Parameters.Vendedor)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Meses() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Meses, Parameters.Meses)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
	End Class
	#End Region	

	#Region "Aggregate Clause"
    ''' <summary>
    ''' Same lazy pattern as Where: built on first use and dropped by FlushData.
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

	''' <summary>
	''' Mirrors WhereClause, but builds AggregateParameter objects and registers them through
	''' AddAggregateParameter instead of the where method.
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
		''' Cached like the Where properties: repeated reads of Aggregate.Codigo yield one
		''' aggregate, while TearOff.Codigo adds another one each time.
		''' </summary>
		Public ReadOnly Property Codigo() As AggregateParameter 
			Get
				If _Codigo_W Is Nothing Then
					_Codigo_W = TearOff.Codigo
				End If
				Return _Codigo_W
			End Get
		End Property

		Public ReadOnly Property Nombre() As AggregateParameter 
			Get
				If _Nombre_W Is Nothing Then
					_Nombre_W = TearOff.Nombre
				End If
				Return _Nombre_W
			End Get
		End Property

		Public ReadOnly Property Interes() As AggregateParameter 
			Get
				If _Interes_W Is Nothing Then
					_Interes_W = TearOff.Interes
				End If
				Return _Interes_W
			End Get
		End Property

		Public ReadOnly Property InteresMora() As AggregateParameter 
			Get
				If _InteresMora_W Is Nothing Then
					_InteresMora_W = TearOff.InteresMora
				End If
				Return _InteresMora_W
			End Get
		End Property

		Public ReadOnly Property CuentaBanco() As AggregateParameter 
			Get
				If _CuentaBanco_W Is Nothing Then
					_CuentaBanco_W = TearOff.CuentaBanco
				End If
				Return _CuentaBanco_W
			End Get
		End Property

		Public ReadOnly Property CuentaContable() As AggregateParameter 
			Get
				If _CuentaContable_W Is Nothing Then
					_CuentaContable_W = TearOff.CuentaContable
				End If
				Return _CuentaContable_W
			End Get
		End Property

		Public ReadOnly Property Vendedor() As AggregateParameter 
			Get
				If _Vendedor_W Is Nothing Then
					_Vendedor_W = TearOff.Vendedor
				End If
				Return _Vendedor_W
			End Get
		End Property

		Public ReadOnly Property Meses() As AggregateParameter 
			Get
				If _Meses_W Is Nothing Then
					_Meses_W = TearOff.Meses
				End If
				Return _Meses_W
			End Get
		End Property

		Private _Codigo_W As AggregateParameter = Nothing
		Private _Nombre_W As AggregateParameter = Nothing
		Private _Interes_W As AggregateParameter = Nothing
		Private _InteresMora_W As AggregateParameter = Nothing
		Private _CuentaBanco_W As AggregateParameter = Nothing
		Private _CuentaContable_W As AggregateParameter = Nothing
		Private _Vendedor_W As AggregateParameter = Nothing
		Private _Meses_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached aggregates and the Query's aggregate parameters together, for the same
		''' reason as WhereClauseReset; this method leaves the where cache alone.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Codigo_W = Nothing
		_Nombre_W = Nothing
		_Interes_W = Nothing
		_InteresMora_W = Nothing
		_CuentaBanco_W = Nothing
		_CuentaContable_W = Nothing
		_Vendedor_W = Nothing
		_Meses_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter

		''' <summary>
		''' Each property creates and registers a new AggregateParameter on the entity's Query,
		''' reached through the clause's private _entity.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Codigo, Parameters.Codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nombre() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nombre, Parameters.Nombre)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Interes() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Interes, Parameters.Interes)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property InteresMora() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.InteresMora, Parameters.InteresMora)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CuentaBanco() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CuentaBanco, Parameters.CuentaBanco)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CuentaContable() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CuentaContable, Parameters.CuentaContable)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Vendedor() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vendedor, Parameters.Vendedor)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Meses() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Meses, Parameters.Meses)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
	End Class
	#End Region	

	''' <summary>
	''' Insert and update both send all eight columns through CreateParameters and differ only in
	''' the procedure name, so a new column must be added in CreateParameters to reach both.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ConfigPlanCreditoInsert]" 
	
		CreateParameters(cmd)				
	
		Return cmd
		
	End Function
	
	''' <summary>
	''' Uses the same parameter set as insert, Codigo included, so the update procedure receives the
	''' key together with every other column.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ConfigPlanCreditoUpdate]" 
	
		CreateParameters(cmd)				
	
		Return cmd	
		
	End Function
	
	''' <summary>
	''' Delete binds only Codigo, so the delete procedure can identify the row by nothing but its
	''' key.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ConfigPlanCreditoDelete]" 
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Codigo)
		p.SourceColumn = ColumnNames.Codigo
		p.SourceVersion = DataRowVersion.Current

		Return cmd	
		
	End Function
	
	''' <summary>
	''' Binds each parameter to its column through SourceColumn with the Current row version, so a
	''' data adapter running the command fills the parameters from each row's current values;
	''' GetInsertCommand and GetUpdateCommand both call it.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand) 
	
		Dim p As SqlParameter
		' Add returns the same SqlParameter it was given, so setting SourceColumn and
		' SourceVersion on p configures the parameter already in the command; p is reused for each
		' block that follows.
		p = cmd.Parameters.Add(Parameters.Codigo)
		p.SourceColumn = ColumnNames.Codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nombre)
		p.SourceColumn = ColumnNames.Nombre
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Interes)
		p.SourceColumn = ColumnNames.Interes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.InteresMora)
		p.SourceColumn = ColumnNames.InteresMora
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CuentaBanco)
		p.SourceColumn = ColumnNames.CuentaBanco
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CuentaContable)
		p.SourceColumn = ColumnNames.CuentaContable
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Vendedor)
		p.SourceColumn = ColumnNames.Vendedor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Meses)
		p.SourceColumn = ColumnNames.Meses
		p.SourceVersion = DataRowVersion.Current


	End Sub	

End Class
