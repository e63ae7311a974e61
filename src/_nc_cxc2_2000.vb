' Maps rows of the nc_cxc2_2000 table onto a dOOdads SqlClientEntity, exposing each of its nine
' columns as a typed property and as a string property, and sending loads, inserts, updates and
' deletes through stored procedures whose names start with proc_nc_cxc2_2000. Dynamic queries are
' built through the Where and Aggregate properties, whose clause objects register a parameter on
' the entity's Query the first time each column is read. Column names, property names and
' SqlParameter definitions live in nested classes that every other member reads. Adding or
' renaming a column therefore means editing ColumnNames, PropertyNames, StringPropertyNames,
' Parameters, both lookup tables, both property regions and CreateParameters together.
#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized
Imports System.Text

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Declared MustInherit, so callers use a derived class; the typed and string properties and
''' LoadByPrimaryKey are Overridable so that class can change behaviour per column.
''' </summary>
Public MustInherit Class _nc_cxc2_2000
	Inherits SqlClientEntity

	Public Sub New()
		' Query source and mapping name are both set to the table name when the instance is built,
		' before any Where, Aggregate or Load call can use them.
		Me.QuerySource = "nc_cxc2_2000"
		Me.MappingName = "nc_cxc2_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Keeps at most one WhereParameter per column, created on first read and registered once on
    ''' the entity's Query; the cache lasts until WhereClauseReset runs or the entity's FlushData
    ''' drops the whole clause.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Unlike WhereClause's cached properties, every read here builds a new WhereParameter and
		''' adds it to the query, so reading TearOff.Valor twice gives two separate conditions on
		''' the valor column, which is how one column can be tested more than once.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
	
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					' Parameters.Id returns a new SqlParameter on each read, so every
					' WhereParameter owns its own parameter object instead of sharing one.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
					' Registration happens inside the getter, so reading this property is enough
					' to add the parameter to the query.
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

			Public ReadOnly Property Factura() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Factura, Parameters.Factura)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cuentacontable() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Naturaleza() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Naturaleza, Parameters.Naturaleza)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Descripcion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CCOSTOS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Gives the tear-off access to the owning clause's private _entity, which Visual Basic
			''' allows because this class is nested inside WhereClause.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' First read asks TearOff for a new, already registered parameter and caches it; later
		''' reads return that same object without registering again, so Where.Id can be touched in
		''' several statements and still stands for a single condition.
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

		Public ReadOnly Property Factura() As WhereParameter 
			Get
				If _Factura_W Is Nothing Then
					_Factura_W = TearOff.Factura
				End If
				Return _Factura_W
			End Get
		End Property

		Public ReadOnly Property Valor() As WhereParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		Public ReadOnly Property Cuentacontable() As WhereParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
			End Get
		End Property

		Public ReadOnly Property Naturaleza() As WhereParameter 
			Get
				If _Naturaleza_W Is Nothing Then
					_Naturaleza_W = TearOff.Naturaleza
				End If
				Return _Naturaleza_W
			End Get
		End Property

		Public ReadOnly Property Anulado() As WhereParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
			End Get
		End Property

		Public ReadOnly Property Descripcion() As WhereParameter 
			Get
				If _Descripcion_W Is Nothing Then
					_Descripcion_W = TearOff.Descripcion
				End If
				Return _Descripcion_W
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As WhereParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
			End Get
		End Property

		''' <summary>
		''' Nothing in any of these fields means that column's condition has not been requested
		''' since the clause was built or last reset.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Numero_W As WhereParameter = Nothing
		Private _Factura_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _Naturaleza_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _CCOSTOS_W As WhereParameter = Nothing

		''' <summary>
		''' Returns the clause to its starting state so a new query can be described with the same
		''' entity.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Factura_W = Nothing
		_Valor_W = Nothing
		_Cuentacontable_W = Nothing
		_Naturaleza_W = Nothing
		_Anulado_W = Nothing
		_Descripcion_W = Nothing
		_CCOSTOS_W = Nothing
				' Flushing the query as well as the cache keeps the two in step: clearing only the
				' fields would leave the old conditions in the query, and flushing only the query
				' would leave these properties handing back parameters the query no longer holds.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Entity whose Query receives every parameter; set once by the constructor and read by
		''' TearOffWhereParameter through _clause.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		Private _tearOff As TearOffWhereParameter
		''' <summary>
		''' Created on first use and then shared; the tear-off keeps no per-column state, so one
		''' instance serves every read.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

	End Class

#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause, but builds AggregateParameter objects and registers them with
    ''' AddAggregateParameter, so aggregate columns are kept apart from filter conditions.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Every read builds and registers a fresh AggregateParameter, so the same column can
		''' appear in more than one aggregate, while the cached properties of AggregateClause give
		''' one per column.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		Public ReadOnly Property Id() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
				' The local is named where but holds an aggregate parameter, and it goes into the
				' query's aggregate list, not its where list.
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Numero() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Factura() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Factura, Parameters.Factura)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Valor() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Cuentacontable() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Naturaleza() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Naturaleza, Parameters.Naturaleza)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Anulado() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Descripcion() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descripcion, Parameters.Descripcion)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Cached on first read exactly like WhereClause.Id, so repeated reads of Aggregate.Id
		''' describe a single aggregate.
		''' </summary>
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

		Public ReadOnly Property Factura() As AggregateParameter 
			Get
				If _Factura_W Is Nothing Then
					_Factura_W = TearOff.Factura
				End If
				Return _Factura_W
			End Get
		End Property

		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		Public ReadOnly Property Cuentacontable() As AggregateParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
			End Get
		End Property

		Public ReadOnly Property Naturaleza() As AggregateParameter 
			Get
				If _Naturaleza_W Is Nothing Then
					_Naturaleza_W = TearOff.Naturaleza
				End If
				Return _Naturaleza_W
			End Get
		End Property

		Public ReadOnly Property Anulado() As AggregateParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
			End Get
		End Property

		Public ReadOnly Property Descripcion() As AggregateParameter 
			Get
				If _Descripcion_W Is Nothing Then
					_Descripcion_W = TearOff.Descripcion
				End If
				Return _Descripcion_W
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As AggregateParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
			End Get
		End Property

		''' <summary>
		''' Nothing in any of these fields means that column's aggregate has not been requested
		''' since construction or the last AggregateClauseReset.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Numero_W As AggregateParameter = Nothing
		Private _Factura_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Cuentacontable_W As AggregateParameter = Nothing
		Private _Naturaleza_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _CCOSTOS_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the per-column cache and then the query's aggregate list, for the same reason as
		''' WhereClauseReset: both must be emptied together or the cache and the query disagree.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Factura_W = Nothing
		_Valor_W = Nothing
		_Cuentacontable_W = Nothing
		_Naturaleza_W = Nothing
		_Anulado_W = Nothing
		_Descripcion_W = Nothing
		_CCOSTOS_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		Private _tearOff As TearOffAggregateParameter
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

	End Class

#End Region	

	''' <summary>
	''' Built on first read of Where and set back to Nothing by FlushData, so each flush starts the
	''' next query with an empty cache.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
	Public ReadOnly Property Where() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If

			Return _whereClause
		End Get
	End Property

	Private _aggregateClause As AggregateClause = Nothing
	''' <summary>
	''' Built lazily like Where; the clause receives Me so its parameters land on this entity's
	''' Query.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If

			Return _aggregateClause
		End Get
	End Property

	''' <summary>
	''' Only defers to the base class; kept as an override so a derived class can extend it.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				End Sub

	Public Overrides Sub FlushData()
		' Dropping both clause objects matters: without it, Where and Aggregate would keep
		' returning parameters cached before the flush.
		Me._whereClause = nothing
		Me._aggregateClause = nothing
		MyBase.FlushData()
	End Sub

		
	''' <summary>
	''' Loads every row through the LoadAll procedure; paramList stays Nothing because the procedure
	''' takes no arguments, and the result is whatever LoadFromSql returns.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim paramList As ListDictionary = Nothing
		
		
    	' Command text is SchemaStoredProcedure placed in front of the procedure name, with the
    	' whole string wrapped in square brackets; the same pattern is used by every procedure
    	' call in this class.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nc_cxc2_2000LoadAll]", paramList)
		
	End Function

	Public Overridable Function LoadByPrimaryKey(Id As String) As Boolean

		Dim paramList As ListDictionary = New ListDictionary()
		' The key is a fresh Char(22) SqlParameter from Parameters.Id and the value is the
		' caller's string, left unchanged here.
		paramList.Add(_nc_cxc2_2000.Parameters.Id, Id)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nc_cxc2_2000LoadByPrimaryKey]", paramList)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter, which matters because ADO.NET lets a parameter
	''' belong to only one parameter collection; a shared instance could not be added to a second
	''' command. Protected, so only this class and its subclasses can read it.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Id is declared as fixed-length char of 22 and Numero below as char of 12, while
				' Factura, Cuentacontable and Descripcion use variable-length varchar.
				Return New SqlParameter("@Id", SqlDbType.Char, 22)
			End Get
		End Property
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Factura As SqlParameter
			Get
				Return New SqlParameter("@Factura", SqlDbType.VarChar, 50)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Size 0 leaves the size unset for this decimal; no precision or scale is given
				' here.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cuentacontable As SqlParameter
			Get
				Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Naturaleza As SqlParameter
			Get
				' Naturaleza and Anulado are int parameters, whose storage size is fixed, so 0 is
				' passed for size.
				Return New SqlParameter("@Naturaleza", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property CCOSTOS As SqlParameter
			Get
				Return New SqlParameter("@CCOSTOS", SqlDbType.Char, 20)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names as the table spells them: all are lowercase except CCOSTOS, which
	''' matches its property name exactly.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "id"
		Public Const Numero As String = "numero"
		Public Const Factura As String = "factura"
		Public Const Valor As String = "valor"
		Public Const Cuentacontable As String = "cuentacontable"
		Public Const Naturaleza As String = "naturaleza"
		Public Const Anulado As String = "anulado"
		Public Const Descripcion As String = "descripcion"
		Public Const CCOSTOS As String = "CCOSTOS"

		''' <summary>
		''' Translates a column name into its property name through a table built on the first call;
		''' for example ToPropertyName("cuentacontable") returns "Cuentacontable".
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
				
				ht = new Hashtable
				
				ht(Id) = _nc_cxc2_2000.PropertyNames.Id
				ht(Numero) = _nc_cxc2_2000.PropertyNames.Numero
				ht(Factura) = _nc_cxc2_2000.PropertyNames.Factura
				ht(Valor) = _nc_cxc2_2000.PropertyNames.Valor
				ht(Cuentacontable) = _nc_cxc2_2000.PropertyNames.Cuentacontable
				ht(Naturaleza) = _nc_cxc2_2000.PropertyNames.Naturaleza
				ht(Anulado) = _nc_cxc2_2000.PropertyNames.Anulado
				ht(Descripcion) = _nc_cxc2_2000.PropertyNames.Descripcion
				ht(CCOSTOS) = _nc_cxc2_2000.PropertyNames.CCOSTOS

			End If

			' An unknown key makes the Hashtable return Nothing, so this returns Nothing; keys
			' compare case-sensitively, so ToPropertyName("Valor") also returns Nothing because
			' the column is "valor".
			Return CType(ht(columnName), String)

		End Function

		''' <summary>
		''' Shared by all instances and filled once, on the first call of ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names of the typed properties, each matching one ColumnNames constant.
	''' </summary>
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"
		Public Const Factura As String = "Factura"
		Public Const Valor As String = "Valor"
		Public Const Cuentacontable As String = "Cuentacontable"
		Public Const Naturaleza As String = "Naturaleza"
		Public Const Anulado As String = "Anulado"
		Public Const Descripcion As String = "Descripcion"
		Public Const CCOSTOS As String = "CCOSTOS"

		''' <summary>
		''' Reverse of ToPropertyName: ToColumnName("Valor") returns "valor", and a name that is not
		''' a key, such as "valor", returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
				
				ht = new Hashtable
				
				ht(Id) = ColumnNames.Id
				ht(Numero) = ColumnNames.Numero
				ht(Factura) = ColumnNames.Factura
				ht(Valor) = ColumnNames.Valor
				ht(Cuentacontable) = ColumnNames.Cuentacontable
				ht(Naturaleza) = ColumnNames.Naturaleza
				ht(Anulado) = ColumnNames.Anulado
				ht(Descripcion) = ColumnNames.Descripcion
				' The qualified name resolves to the same ColumnNames constant as the unqualified
				' ones above it.
				ht(CCOSTOS) = _nc_cxc2_2000.ColumnNames.CCOSTOS

			End If

			Return CType(ht(propertyName), String)

		End Function

		Shared Private ht As Hashtable = Nothing
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Each constant is the name of one s_ property below, i.e. the property name with the prefix
	''' s_.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Numero As String = "s_Numero"
		Public Const Factura As String = "s_Factura"
		Public Const Valor As String = "s_Valor"
		Public Const Cuentacontable As String = "s_Cuentacontable"
		Public Const Naturaleza As String = "s_Naturaleza"
		Public Const Anulado As String = "s_Anulado"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const CCOSTOS As String = "s_CCOSTOS"
	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Reads and writes the current row's id column through the base class helpers, using the
		''' column name rather than an index, so the column order of the loaded data does not
		''' matter.
		''' </summary>
		Public Overridable Property Id As String
			Get
				Return MyBase.GetString(ColumnNames.Id)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable Property Factura As String
			Get
				Return MyBase.GetString(ColumnNames.Factura)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Factura, Value)
			End Set
		End Property

		''' <summary>
		''' Valor goes through the decimal helpers, Naturaleza and Anulado through the integer
		''' helpers, and all other columns through the string helpers.
		''' </summary>
		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property Cuentacontable As String
			Get
				Return MyBase.GetString(ColumnNames.Cuentacontable)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Cuentacontable, Value)
			End Set
		End Property

		Public Overridable Property Naturaleza As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.Naturaleza)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.Naturaleza, Value)
			End Set
		End Property

		Public Overridable Property Anulado As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		Public Overridable Property Descripcion As String
			Get
				Return MyBase.GetString(ColumnNames.Descripcion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Descripcion, Value)
			End Set
		End Property

		Public Overridable Property CCOSTOS As String
			Get
				Return MyBase.GetString(ColumnNames.CCOSTOS)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CCOSTOS, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' Reading gives String.Empty when the column is null, and writing String.Empty stores
		''' null, so through this property a null id and an empty id look the same.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' In Visual Basic, comparing a string with = treats Nothing as equal to
				' String.Empty, so assigning Nothing also sets the column to null.
				If String.Empty = value Then
					MyBase.SetColumnNull(ColumnNames.Id)
				Else
					' The value returned by SetStringAsString is written through Me.Id, so an
					' override of Id in a subclass also sees writes made through s_Id.
					Me.Id = MyBase.SetStringAsString(ColumnNames.Id, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Numero As String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					MyBase.SetColumnNull(ColumnNames.Numero)
				Else
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Factura As String
			Get
				If Me.IsColumnNull(ColumnNames.Factura) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Factura)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					MyBase.SetColumnNull(ColumnNames.Factura)
				Else
					Me.Factura = MyBase.SetStringAsString(ColumnNames.Factura, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Lets a decimal column be edited as text: GetDecimalAsString turns the stored value into
		''' a string, and an empty string clears the column instead of being converted.
		''' </summary>
		Public Overridable Property s_Valor As String
			Get
				If Me.IsColumnNull(ColumnNames.Valor) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Valor)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					MyBase.SetColumnNull(ColumnNames.Valor)
				Else
					' The converted value is stored through the Valor property, so the write still
					' ends in SetDecimal like any direct assignment.
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Cuentacontable As String
			Get
				If Me.IsColumnNull(ColumnNames.Cuentacontable) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Cuentacontable)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					MyBase.SetColumnNull(ColumnNames.Cuentacontable)
				Else
					Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same text bridge for an int column, using the integer helpers; s_Anulado below follows
		''' the same rule.
		''' </summary>
		Public Overridable Property s_Naturaleza As String
			Get
				If Me.IsColumnNull(ColumnNames.Naturaleza) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Naturaleza)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					MyBase.SetColumnNull(ColumnNames.Naturaleza)
				Else
					Me.Naturaleza = MyBase.SetIntegerAsString(ColumnNames.Naturaleza, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Anulado As String
			Get
				If Me.IsColumnNull(ColumnNames.Anulado) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					MyBase.SetColumnNull(ColumnNames.Anulado)
				Else
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Descripcion As String
			Get
				If Me.IsColumnNull(ColumnNames.Descripcion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Descripcion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					MyBase.SetColumnNull(ColumnNames.Descripcion)
				Else
					Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, value)
				End If
			End Set
		End Property

		Public Overridable Property s_CCOSTOS As String
			Get
				If Me.IsColumnNull(ColumnNames.CCOSTOS) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CCOSTOS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					MyBase.SetColumnNull(ColumnNames.CCOSTOS)
				Else
					Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
	Public partial class WhereClause

	End Class
	#End Region	

	#Region "Aggregate Clause"
	Public partial class AggregateClause

	End Class
	#End Region	

	#Region "IBatchUpdateable Members"

	''' <summary>
	''' Builds the insert command the base class asks for; it calls the Insert procedure with all
	''' nine columns as arguments.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nc_cxc2_2000Insert]"
		
		' Insert and update share CreateParameters, so both procedures must accept the same nine
		' named arguments.
		CreateParameters(cmd)
		
		Return cmd
	
	End Function

	''' <summary>
	''' Same argument list as the insert command; only the procedure name differs.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nc_cxc2_2000Update]"
		
		CreateParameters(cmd) 
		
		Return cmd

	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nc_cxc2_2000Delete]"

 		Dim p As SqlParameter
		' A fresh parameter from Parameters.Id is added, then mapped to the id column so its value
		' comes from each row being deleted.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column, each mapped through SourceColumn to the column whose value
	''' fills it for every row sent, and reading the row's Current version; with a stored procedure
	''' SqlClient passes them by their @ names.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Factura)
		p.SourceColumn = ColumnNames.Factura
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cuentacontable)
		p.SourceColumn = ColumnNames.Cuentacontable
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Naturaleza)
		p.SourceColumn = ColumnNames.Naturaleza
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	#End Region
	
End Class
