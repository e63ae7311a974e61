' Maps the pgastos2_2000 table onto a dOOdads SqlClientEntity. Typed and string properties read
' and write the current row's columns. Stored procedures named after the table load rows and run
' insert, update and delete. Nested clause objects add filter and aggregate parameters to the
' entity's Query. ColumnNames, PropertyNames and the Parameters templates are looked up by every
' other member, so a renamed column must change in all three places and in both name maps
' together. Where and Aggregate are built lazily and shared by the entity until FlushData discards
' them.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers work through a concrete subclass. Its Overridable members can
''' be replaced there, and because the s_ setters assign through the typed properties, such
''' overrides also handle string input.
''' </summary>
Public MustInherit Class _pgastos2_2000
    Inherits SqlClientEntity

	''' <summary>
	''' The query source and the mapping name are both the bare table name with no prefix. The
	''' stored procedures instead get the SchemaStoredProcedure prefix each time a command is built.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "pgastos2_2000"
		Me.MappingName = "pgastos2_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions on this entity's Query, with two entry points per column. The
    ''' property on this class registers one parameter per column and returns that same object on
    ''' later reads. The matching TearOff property registers a fresh parameter on every read, for a
    ''' column that must appear in several conditions, such as both ends of a range.
    ''' </summary>
    Public Class WhereClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

#Region "TearOff's"
		''' <summary>
		''' Reading any property here has a side effect. A new WhereParameter is built from the
		''' column name and a fresh SqlParameter from Parameters, and it is appended to the entity's
		''' Query before being returned. Reading Id twice therefore adds two separate conditions on
		''' id.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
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

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado)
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

			Public ReadOnly Property Descripcion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion)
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

			Public ReadOnly Property Naturaleza() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Naturaleza, Parameters.Naturaleza)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ccostos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NIT() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NIT, Parameters.NIT)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference to the owning clause, used to reach its entity and that entity's
			''' Query; it is set once in the constructor.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' Created on first use and then reused. The tear-off holds no per-column state, so one
		''' instance serves every call.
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
	
#End Region	

		''' <summary>
		''' The first read calls TearOff.Id, which registers the parameter with the Query. Later
		''' reads return the cached object without registering again, so setting its value twice
		''' changes one condition rather than adding two. Every property below follows this pattern.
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

		Public ReadOnly Property Anulado() As WhereParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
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

		Public ReadOnly Property Descripcion() As WhereParameter 
			Get
				If _Descripcion_W Is Nothing Then
					_Descripcion_W = TearOff.Descripcion
				End If
				Return _Descripcion_W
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

		Public ReadOnly Property Naturaleza() As WhereParameter 
			Get
				If _Naturaleza_W Is Nothing Then
					_Naturaleza_W = TearOff.Naturaleza
				End If
				Return _Naturaleza_W
			End Get
		End Property

		Public ReadOnly Property Ccostos() As WhereParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
			End Get
		End Property

		Public ReadOnly Property NIT() As WhereParameter 
			Get
				If _NIT_W Is Nothing Then
					_NIT_W = TearOff.NIT
				End If
				Return _NIT_W
			End Get
		End Property


		''' <summary>
		''' Per-column caches for the properties above. Nothing means the column has not been added
		''' to the Query since the last reset.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Numero_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Naturaleza_W As WhereParameter = Nothing
		Private _Ccostos_W As WhereParameter = Nothing
		Private _NIT_W As WhereParameter = Nothing

		''' <summary>
		''' Clears the caches, then flushes the Query's where parameters, and both halves are
		''' needed. Flushing alone would leave cached objects the Query no longer holds: the next
		''' read of, say, Valor would return one without re-adding it, so its condition would not
		''' reach the query. Nulling alone would leave the old conditions in the Query.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Anulado_W = Nothing
		_Cuentacontable_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Naturaleza_W = Nothing
		_Ccostos_W = Nothing
		_NIT_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Created lazily once per entity and reused, so the caches inside it persist across calls
    ''' until WhereClauseReset or FlushData.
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
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate expressions. The property on this class registers one
    ''' AggregateParameter per column and caches it, while TearOff registers a new one on every
    ''' read. Both reach the entity's Query through AddAggregateParameter.
    ''' </summary>
    Public Class AggregateClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' The same lazy single instance as WhereClause.TearOff; it keeps no state of its own.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffAggregateParameter
		
	''' <summary>
	''' Every property read appends a new AggregateParameter to the Query, so two reads of Valor
	''' produce two aggregate entries on that column.
	''' </summary>
	Public Class TearOffAggregateParameter

		Public Sub New(ByVal clause As AggregateClause)
			Me._clause = clause
		End Sub
	
		Public ReadOnly Property Id() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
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

		Public ReadOnly Property Anulado() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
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

		Public ReadOnly Property Descripcion() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descripcion, Parameters.Descripcion)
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

		Public ReadOnly Property Naturaleza() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Naturaleza, Parameters.Naturaleza)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Ccostos() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ccostos, Parameters.Ccostos)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property NIT() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NIT, Parameters.NIT)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


		Private _clause as AggregateClause
	End Class
		
		''' <summary>
		''' Only the first read after a reset reaches the Query; later reads return the cached
		''' parameter. The same holds for each property below.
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

		Public ReadOnly Property Anulado() As AggregateParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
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

		Public ReadOnly Property Descripcion() As AggregateParameter 
			Get
				If _Descripcion_W Is Nothing Then
					_Descripcion_W = TearOff.Descripcion
				End If
				Return _Descripcion_W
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

		Public ReadOnly Property Naturaleza() As AggregateParameter 
			Get
				If _Naturaleza_W Is Nothing Then
					_Naturaleza_W = TearOff.Naturaleza
				End If
				Return _Naturaleza_W
			End Get
		End Property

		Public ReadOnly Property Ccostos() As AggregateParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
			End Get
		End Property

		Public ReadOnly Property NIT() As AggregateParameter 
			Get
				If _NIT_W Is Nothing Then
					_NIT_W = TearOff.NIT
				End If
				Return _NIT_W
			End Get
		End Property


		Private _Id_W As AggregateParameter = Nothing
		Private _Numero_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Cuentacontable_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Naturaleza_W As AggregateParameter = Nothing
		Private _Ccostos_W As AggregateParameter = Nothing
		Private _NIT_W As AggregateParameter = Nothing

		''' <summary>
		''' The same two-step reset as WhereClauseReset. Nulling the caches without flushing would
		''' leave old aggregates in the Query. Flushing without nulling would make later reads
		''' return parameters the Query no longer holds.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Anulado_W = Nothing
		_Cuentacontable_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Naturaleza_W = Nothing
		_Ccostos_W = Nothing
		_NIT_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
    End Class	

	''' <summary>
	''' Lazy like Where. FlushData drops it, so the next access starts with empty caches.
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

	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
	
	''' <summary>
	''' Discards both clause objects before the base flush. Later Where or Aggregate reads then
	''' build new clauses with empty caches instead of returning parameters tied to the old query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = nothing
		MyBase.FlushData()
	End Sub
		

	''' <summary>
	''' Loads rows through the LoadAll stored procedure; the Boolean result is whatever LoadFromSql
	''' returns.
	''' </summary>
	Public Function LoadAll() As Boolean

		Dim paramList As ListDictionary = Nothing
		
		
    	' paramList stays Nothing because this procedure is called with no arguments. The name is
    	' the SchemaStoredProcedure prefix followed by the fixed procedure name, all inside one
    	' pair of square brackets.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_pgastos2_2000LoadAll]", paramList)

	End Function

	''' <summary>
	''' Looks up a row by id through the LoadByPrimaryKey procedure. It is Overridable, so a
	''' subclass can change how a key lookup is done.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		Dim paramList As ListDictionary = New ListDictionary()
		' The list key is a new SqlParameter from Parameters.Id, which carries the name, type and
		' size. The value is the id to match, so passing 42 binds @Id = 42.
		paramList.Add(_pgastos2_2000.Parameters.Id, Id)

		
		

    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_pgastos2_2000LoadByPrimaryKey]", paramList)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Templates for the stored-procedure parameters. Each property builds a new SqlParameter on
	''' every read. This matters because an ADO.NET SqlParameter can belong to only one parameter
	''' collection at a time, so a shared instance would be rejected when a second command added it.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Size 0 is passed for fixed-length types such as Int and Decimal, where the size argument
		''' does not limit the value.
		''' </summary>
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' The sizes set the limit on what reaches the procedures: 12 characters for
				' Numero, 40 for Descripcion and 20 for the other text columns. SqlClient sends at
				' most Size characters, so a 50-character Descripcion arrives as its first 40.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cuentacontable As SqlParameter
			Get
				Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Naturaleza As SqlParameter
			Get
				Return New SqlParameter("@Naturaleza", SqlDbType.int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ccostos As SqlParameter
			Get
				Return New SqlParameter("@Ccostos", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property NIT As SqlParameter
			Get
				Return New SqlParameter("@NIT", SqlDbType.Char, 20)
			End Get
		End Property

	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names. Every Get/Set call and every SourceColumn binding uses these rather
	''' than the property names.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "id"
		Public Const Numero As String = "numero"
		Public Const Anulado As String = "anulado"
		Public Const Cuentacontable As String = "cuentacontable"
		Public Const Descripcion As String = "descripcion"
		Public Const Valor As String = "valor"
		Public Const Naturaleza As String = "naturaleza"
		Public Const Ccostos As String = "ccostos"
		Public Const NIT As String = "NIT"

		''' <summary>
		''' Translates a column name to its property name through a Shared Hashtable built on the
		''' first call. The lookup is case-sensitive and unknown names return Nothing. For example,
		''' ToPropertyName("valor") gives "Valor", while ToPropertyName("Valor") gives Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = "Id"
				ht(Numero) = "Numero"
				ht(Anulado) = "Anulado"
				ht(Cuentacontable) = "Cuentacontable"
				ht(Descripcion) = "Descripcion"
				ht(Valor) = "Valor"
				ht(Naturaleza) = "Naturaleza"
				ht(Ccostos) = "Ccostos"
				' The NIT entry maps the constant to itself, because the column name and the
				' property name are both "NIT".
				ht(NIT) = NIT

			End If
			
			Return CType(ht(columnName), String)
	
		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names, one per column. ToColumnName is the inverse of ColumnNames.ToPropertyName:
	''' "Cuentacontable" maps to "cuentacontable", and unknown or differently cased names map to
	''' Nothing.
	''' </summary>
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"
		Public Const Anulado As String = "Anulado"
		Public Const Cuentacontable As String = "Cuentacontable"
		Public Const Descripcion As String = "Descripcion"
		Public Const Valor As String = "Valor"
		Public Const Naturaleza As String = "Naturaleza"
		Public Const Ccostos As String = "Ccostos"
		Public Const NIT As String = "NIT"

		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = ColumnNames.Id
				ht(Numero) = ColumnNames.Numero
				ht(Anulado) = ColumnNames.Anulado
				ht(Cuentacontable) = ColumnNames.Cuentacontable
				ht(Descripcion) = ColumnNames.Descripcion
				ht(Valor) = ColumnNames.Valor
				ht(Naturaleza) = ColumnNames.Naturaleza
				ht(Ccostos) = ColumnNames.Ccostos
				ht(NIT) = ColumnNames.NIT

			End If
			
			Return CType(ht(propertyName), String)
	
		End Function

		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region		

	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ properties, each the typed property name with an s_ prefix, for code that
	''' refers to the string forms by name.
	''' </summary>
	Public class StringPropertyNames

		Public Const Id As String = "s_Id"
		Public Const Numero As String = "s_Numero"
		Public Const Anulado As String = "s_Anulado"
		Public Const Cuentacontable As String = "s_Cuentacontable"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Valor As String = "s_Valor"
		Public Const Naturaleza As String = "s_Naturaleza"
		Public Const Ccostos As String = "s_Ccostos"
		Public Const NIT As String = "s_NIT"
	End Class	
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' The typed properties pass straight to the base getters and setters, keyed by column
		''' name. A null column can be detected only through IsColumnNull or the s_ properties,
		''' which report it as an empty string.
		''' </summary>
		Public overridable Property Id As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value) 
			End Set
		End Property

		Public overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value) 
			End Set
		End Property

		Public overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value) 
			End Set
		End Property

		Public overridable Property Cuentacontable As String
			Get
				Return MyBase.GetString(ColumnNames.Cuentacontable)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Cuentacontable, Value) 
			End Set
		End Property

		Public overridable Property Descripcion As String
			Get
				Return MyBase.GetString(ColumnNames.Descripcion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Descripcion, Value) 
			End Set
		End Property

		Public overridable Property Valor As decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value) 
			End Set
		End Property

		Public overridable Property Naturaleza As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Naturaleza)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Naturaleza, Value) 
			End Set
		End Property

		Public overridable Property Ccostos As String
			Get
				Return MyBase.GetString(ColumnNames.Ccostos)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Ccostos, Value) 
			End Set
		End Property

		Public overridable Property NIT As String
			Get
				Return MyBase.GetString(ColumnNames.NIT)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NIT, Value) 
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String form of Id. A null column reads as an empty string without going through
		''' GetIntegerAsString.
		''' </summary>
		Public overridable Property s_Id As String
			Get
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' In Visual Basic the = operator treats Nothing as an empty string. Assigning
				' either Nothing or "" therefore makes the column null instead of storing a value.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' The value returned by SetIntegerAsString is written through the Overridable
					' Id property, so a subclass override of Id also sees string input. Every s_
					' setter below repeats this pattern with its own typed property.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

		Public overridable Property s_Numero As String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		Public overridable Property s_Anulado As String
			Get
				If Me.IsColumnNull(ColumnNames.Anulado) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Anulado)
				Else
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property

		Public overridable Property s_Cuentacontable As String
			Get
				If Me.IsColumnNull(ColumnNames.Cuentacontable) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Cuentacontable)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cuentacontable)
				Else
					Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, Value)
				End If
			End Set
		End Property

		Public overridable Property s_Descripcion As String
			Get
				If Me.IsColumnNull(ColumnNames.Descripcion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Descripcion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Descripcion)
				Else
					Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
				End If
			End Set
		End Property

		Public overridable Property s_Valor As String
			Get
				If Me.IsColumnNull(ColumnNames.Valor) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Valor)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
				End If
			End Set
		End Property

		Public overridable Property s_Naturaleza As String
			Get
				If Me.IsColumnNull(ColumnNames.Naturaleza) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Naturaleza)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Naturaleza)
				Else
					Me.Naturaleza = MyBase.SetIntegerAsString(ColumnNames.Naturaleza, Value)
				End If
			End Set
		End Property

		Public overridable Property s_Ccostos As String
			Get
				If Me.IsColumnNull(ColumnNames.Ccostos) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Ccostos)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Ccostos)
				Else
					Me.Ccostos = MyBase.SetStringAsString(ColumnNames.Ccostos, Value)
				End If
			End Set
		End Property

		Public overridable Property s_NIT As String
			Get
				If Me.IsColumnNull(ColumnNames.NIT) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NIT)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NIT)
				Else
					Me.NIT = MyBase.SetStringAsString(ColumnNames.NIT, Value)
				End If
			End Set
		End Property


	#End Region  	

	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pgastos2_2000Insert]" 
    
		Me.CreateParameters(cmd)

		' The parameter is looked up by name because CreateParameters added its own SqlParameter
		' instance. Set to Output and bound to the id source column, it lets ADO.NET copy whatever
		' the procedure writes into @Id back into the row's id column.
		Dim p As SqlParameter = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output

	
		Return cmd

	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pgastos2_2000Update]"
    
		Me.CreateParameters(cmd) 
	
		Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pgastos2_2000Delete]"
    
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

	
		Return cmd
	
	End Function	
	
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cuentacontable)
		p.SourceColumn = ColumnNames.Cuentacontable
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Naturaleza)
		p.SourceColumn = ColumnNames.Naturaleza
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ccostos)
		p.SourceColumn = ColumnNames.Ccostos
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NIT)
		p.SourceColumn = ColumnNames.NIT
		p.SourceVersion = DataRowVersion.Current


	End Sub	

End Class
