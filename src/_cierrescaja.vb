' Maps the cierrescaja table onto a dOOdads SqlClientEntity. Typed properties read and write the
' current row through base getters and setters keyed by the ColumnNames constants, and the s_
' properties give a string view where an empty string stands for a database null. The Where and
' Aggregate clauses are created lazily. Each clause registers per-column parameters with the
' entity's Query through its TearOff object and caches them until a reset or FlushData. Loading
' runs named stored procedures with the SchemaStoredProcedure prefix. Insert, update and delete
' commands bind each parameter to a column so the base class can fill them from the row.
#Region "Namespaces"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region	

''' <summary>
''' MustInherit, so it is only instantiated through a subclass such as TBLCIERRESCAJA.
''' </summary>
Public MustInherit Class _cierrescaja
	Inherits SqlClientEntity

	''' <summary>
	''' Both names point at the same database object. QuerySource is what dynamic queries read from,
	''' and MappingName names the table the row data maps to.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "cierrescaja"
		Me.MappingName = "cierrescaja"
	End Sub

#Region "Where Clause"
		''' <summary>
		''' Holds at most one cached WhereParameter per column. Repeated access to, say,
		''' Where.Terminal edits one condition instead of adding a new one each time.
		''' </summary>
		Public class WhereClause

			Public Sub New(ByVal entity As BusinessEntity)
				Me._entity = entity
			End Sub
		
			''' <summary>
			''' The first read creates the parameter through TearOff, which also adds it to the
			''' query; later reads return the same object. Setting Where.Id.Value and then
			''' Where.Id.Operator therefore configures a single condition.
			''' </summary>
			Public ReadOnly Property Id() As WhereParameter 
				Get
					If _Id_W Is Nothing Then
						_Id_W = TearOff.Id
					End If
					Return _Id_W
				End Get
			End Property

			Public ReadOnly Property Terminal() As WhereParameter 
				Get
					If _Terminal_W Is Nothing Then
						_Terminal_W = TearOff.Terminal
					End If
					Return _Terminal_W
				End Get
			End Property

			Public ReadOnly Property Inicial() As WhereParameter 
				Get
					If _Inicial_W Is Nothing Then
						_Inicial_W = TearOff.Inicial
					End If
					Return _Inicial_W
				End Get
			End Property

			Public ReadOnly Property Fecha_inicial() As WhereParameter 
				Get
					If _Fecha_inicial_W Is Nothing Then
						_Fecha_inicial_W = TearOff.Fecha_inicial
					End If
					Return _Fecha_inicial_W
				End Get
			End Property

			Public ReadOnly Property Final() As WhereParameter 
				Get
					If _Final_W Is Nothing Then
						_Final_W = TearOff.Final
					End If
					Return _Final_W
				End Get
			End Property

			Public ReadOnly Property Fecha_final() As WhereParameter 
				Get
					If _Fecha_final_W Is Nothing Then
						_Fecha_final_W = TearOff.Fecha_final
					End If
					Return _Fecha_final_W
				End Get
			End Property

			Public ReadOnly Property Usuario() As WhereParameter 
				Get
					If _Usuario_W Is Nothing Then
						_Usuario_W = TearOff.Usuario
					End If
					Return _Usuario_W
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

			Public ReadOnly Property Valor_base() As WhereParameter 
				Get
					If _Valor_base_W Is Nothing Then
						_Valor_base_W = TearOff.Valor_base
					End If
					Return _Valor_base_W
				End Get
			End Property

			''' <summary>
			''' Nothing here means the column has no cached condition yet; the first property read
			''' fills it in.
			''' </summary>
			Private _Id_W As WhereParameter = Nothing
			Private _Terminal_W As WhereParameter = Nothing
			Private _Inicial_W As WhereParameter = Nothing
			Private _Fecha_inicial_W As WhereParameter = Nothing
			Private _Final_W As WhereParameter = Nothing
			Private _Fecha_final_W As WhereParameter = Nothing
			Private _Usuario_W As WhereParameter = Nothing
			Private _Vendedor_W As WhereParameter = Nothing
			Private _Valor_base_W As WhereParameter = Nothing
		
			''' <summary>
			''' Clears both the local caches and the entity's where parameters. Clearing only the
			''' caches would leave old conditions in the query. Flushing only the query would leave
			''' properties returning parameters the query no longer holds.
			''' </summary>
			Public Sub WhereClauseReset()

			_Id_W = Nothing
				_Terminal_W = Nothing
				_Inicial_W = Nothing
				_Fecha_inicial_W = Nothing
				_Final_W = Nothing
				_Fecha_final_W = Nothing
				_Usuario_W = Nothing
				_Vendedor_W = Nothing
				_Valor_base_W = Nothing
				Me._entity.Query.FlushWhereParameters()
				
			End Sub

			''' <summary>
			''' Created once per clause. Unlike the cached properties above, every property read on
			''' the tear-off creates and registers a new parameter. This lets one column appear in
			''' several conditions, for example two Fecha_inicial bounds.
			''' </summary>
			Private _tearOff As TearOffWhereParameter
			Public ReadOnly Property TearOff As TearOffWhereParameter
				Get
					If _tearOff Is Nothing Then
						_tearOff = new TearOffWhereParameter(Me)
					End If

					Return _tearOff
				End Get
			End Property

			#Region "WhereParameter TearOff's"
			''' <summary>
			''' Factory for where conditions: each property read builds a new parameter and adds it
			''' to the entity's query at once.
			''' </summary>
			Public class TearOffWhereParameter

				Public Sub New(ByVal clause As WhereClause)
					Me._clause = clause
				End Sub
		
	
				''' <summary>
				''' Reading this property is enough to add a condition, so an unused read still
				''' leaves a parameter in the query. Parameters.Id returns a new SqlParameter on
				''' each call, so no two conditions share one.
				''' </summary>
				Public ReadOnly Property Id() As WhereParameter
					Get
						Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
						Me._clause._entity.Query.AddWhereParemeter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Terminal() As WhereParameter
					Get
						Dim where As WhereParameter = New WhereParameter(ColumnNames.Terminal, Parameters.Terminal)
						Me._clause._entity.Query.AddWhereParemeter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Inicial() As WhereParameter
					Get
						Dim where As WhereParameter = New WhereParameter(ColumnNames.Inicial, Parameters.Inicial)
						Me._clause._entity.Query.AddWhereParemeter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Fecha_inicial() As WhereParameter
					Get
						Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha_inicial, Parameters.Fecha_inicial)
						Me._clause._entity.Query.AddWhereParemeter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Final() As WhereParameter
					Get
						Dim where As WhereParameter = New WhereParameter(ColumnNames.Final, Parameters.Final)
						Me._clause._entity.Query.AddWhereParemeter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Fecha_final() As WhereParameter
					Get
						Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha_final, Parameters.Fecha_final)
						Me._clause._entity.Query.AddWhereParemeter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Usuario() As WhereParameter
					Get
						Dim where As WhereParameter = New WhereParameter(ColumnNames.Usuario, Parameters.Usuario)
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

				Public ReadOnly Property Valor_base() As WhereParameter
					Get
						Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor_base, Parameters.Valor_base)
						Me._clause._entity.Query.AddWhereParemeter(where)
						Return where
					End Get
				End Property


				''' <summary>
				''' Back reference used to reach the owning clause's entity, and through it the
				''' Query that collects parameters.
				''' </summary>
				Private _clause as WhereClause
			End Class
			#End Region	

			''' <summary>
			''' Entity whose Query receives every parameter this clause creates; it is set once in
			''' the constructor.
			''' </summary>
			Private _entity As BusinessEntity
		End Class
		
		''' <summary>
		''' Created on first use and kept until FlushData discards it.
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
		''' Same pattern as WhereClause, but the parameters are registered as aggregate parameters
		''' on the entity's Query.
		''' </summary>
		Public class AggregateClause

			Public Sub New(ByVal entity As BusinessEntity)
				Me._entity = entity
			End Sub

#Region "AggregateParameter TearOff's"
			''' <summary>
			''' Each property read creates a new AggregateParameter and registers it. Reading the
			''' same column twice here yields two separate aggregates.
			''' </summary>
			Public class TearOffAggregateParameter

				Public Sub New(ByVal clause As AggregateClause)
					Me._clause = clause
				End Sub


				''' <summary>
				''' The column name and a new SqlParameter template are paired, then
				''' AddAggregateParameter registers the result before it is returned.
				''' </summary>
				Public ReadOnly Property Id() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Terminal() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Terminal, Parameters.Terminal)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Inicial() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Inicial, Parameters.Inicial)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Fecha_inicial() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha_inicial, Parameters.Fecha_inicial)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Final() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Final, Parameters.Final)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Fecha_final() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha_final, Parameters.Fecha_final)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Usuario() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Usuario, Parameters.Usuario)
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

				Public ReadOnly Property Valor_base() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor_base, Parameters.Valor_base)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property


				Private _clause as AggregateClause
			End Class
			#End Region	

			''' <summary>
			''' Cached counterpart: the first read registers through TearOff, and later reads return
			''' that same aggregate parameter until AggregateClauseReset runs.
			''' </summary>
			Public ReadOnly Property Id() As AggregateParameter 
				Get
					If _Id_W Is Nothing Then
						_Id_W = TearOff.Id
					End If
					Return _Id_W
				End Get
			End Property

			Public ReadOnly Property Terminal() As AggregateParameter 
				Get
					If _Terminal_W Is Nothing Then
						_Terminal_W = TearOff.Terminal
					End If
					Return _Terminal_W
				End Get
			End Property

			Public ReadOnly Property Inicial() As AggregateParameter 
				Get
					If _Inicial_W Is Nothing Then
						_Inicial_W = TearOff.Inicial
					End If
					Return _Inicial_W
				End Get
			End Property

			Public ReadOnly Property Fecha_inicial() As AggregateParameter 
				Get
					If _Fecha_inicial_W Is Nothing Then
						_Fecha_inicial_W = TearOff.Fecha_inicial
					End If
					Return _Fecha_inicial_W
				End Get
			End Property

			Public ReadOnly Property Final() As AggregateParameter 
				Get
					If _Final_W Is Nothing Then
						_Final_W = TearOff.Final
					End If
					Return _Final_W
				End Get
			End Property

			Public ReadOnly Property Fecha_final() As AggregateParameter 
				Get
					If _Fecha_final_W Is Nothing Then
						_Fecha_final_W = TearOff.Fecha_final
					End If
					Return _Fecha_final_W
				End Get
			End Property

			Public ReadOnly Property Usuario() As AggregateParameter 
				Get
					If _Usuario_W Is Nothing Then
						_Usuario_W = TearOff.Usuario
					End If
					Return _Usuario_W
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

			Public ReadOnly Property Valor_base() As AggregateParameter 
				Get
					If _Valor_base_W Is Nothing Then
						_Valor_base_W = TearOff.Valor_base
					End If
					Return _Valor_base_W
				End Get
			End Property

			''' <summary>
			''' Cache of aggregate parameters already registered, one slot per column.
			''' </summary>
			Private _Id_W As AggregateParameter = Nothing
			Private _Terminal_W As AggregateParameter = Nothing
			Private _Inicial_W As AggregateParameter = Nothing
			Private _Fecha_inicial_W As AggregateParameter = Nothing
			Private _Final_W As AggregateParameter = Nothing
			Private _Fecha_final_W As AggregateParameter = Nothing
			Private _Usuario_W As AggregateParameter = Nothing
			Private _Vendedor_W As AggregateParameter = Nothing
			Private _Valor_base_W As AggregateParameter = Nothing
		
			''' <summary>
			''' Discards the cached aggregates and also flushes them from the Query, so later reads
			''' register new ones.
			''' </summary>
			Public Sub AggregateClauseReset()

			_Id_W = Nothing
				_Terminal_W = Nothing
				_Inicial_W = Nothing
				_Fecha_inicial_W = Nothing
				_Final_W = Nothing
				_Fecha_final_W = Nothing
				_Usuario_W = Nothing
				_Vendedor_W = Nothing
				_Valor_base_W = Nothing
				Me._entity.Query.FlushAggregateParameters()
				
			End Sub
		
			''' <summary>
			''' Lazily created tear-off shared by the cached properties above.
			''' </summary>
			Private _tearOff As TearOffAggregateParameter
			Public ReadOnly Property TearOff As TearOffAggregateParameter
				Get
					If _tearOff Is Nothing Then
						_tearOff = new TearOffAggregateParameter(Me)
					End If

					Return _tearOff
				End Get
			End Property

			Private _entity As BusinessEntity
		End Class
		
		''' <summary>
		''' Lazily created; FlushData sets it back to Nothing.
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
#End Region	

	''' <summary>
	''' Only delegates to the base. It is kept as the place to set defaults on a new row.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
			
	End Sub
	
	''' <summary>
	''' Dropping both clause objects discards their cached parameters and tear-offs as well. The
	''' next Where or Aggregate access then builds a new clause with empty caches.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Passes no parameters (Nothing) and returns whatever LoadFromSql reports. The procedure name
	''' is the SchemaStoredProcedure prefix followed by proc_cierrescajaLoadAll, wrapped in square
	''' brackets.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parameters As ListDictionary = Nothing
		
		
    
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_cierrescajaLoadAll]", parameters)

	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_cierrescaja.Parameters.Id, Id)
		
		
		
    
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_cierrescajaLoadByPrimaryKey]", parameters)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property builds a new SqlParameter on each read. An SqlParameter can belong to only
	''' one SqlParameterCollection, so sharing one instance between commands would fail.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' A size of 0 on fixed-size types such as Int, DateTime and Decimal leaves the
				' size to follow from the type.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
			
		Public Shared ReadOnly Property Terminal As SqlParameter
			Get
				' Char of length 4: a fixed-length string column, padded by the server when
				' shorter.
				Return New SqlParameter("@Terminal", SqlDbType.Char, 4)
			End Get
		End Property
			
		Public Shared ReadOnly Property Inicial As SqlParameter
			Get
				' Char of length 12; the Final column uses the same type.
				Return New SqlParameter("@Inicial", SqlDbType.Char, 12)
			End Get
		End Property
			
		Public Shared ReadOnly Property Fecha_inicial As SqlParameter
			Get
				Return New SqlParameter("@Fecha_inicial", SqlDbType.DateTime, 0)
			End Get
		End Property
			
		Public Shared ReadOnly Property Final As SqlParameter
			Get
				Return New SqlParameter("@Final", SqlDbType.Char, 12)
			End Get
		End Property
			
		Public Shared ReadOnly Property Fecha_final As SqlParameter
			Get
				Return New SqlParameter("@Fecha_final", SqlDbType.DateTime, 0)
			End Get
		End Property
			
		Public Shared ReadOnly Property Usuario As SqlParameter
			Get
				' VarChar of up to 50 characters; values longer than that do not fit this
				' parameter.
				Return New SqlParameter("@Usuario", SqlDbType.VarChar, 50)
			End Get
		End Property
			
		Public Shared ReadOnly Property Vendedor As SqlParameter
			Get
				Return New SqlParameter("@Vendedor", SqlDbType.Char, 4)
			End Get
		End Property
			
		Public Shared ReadOnly Property Valor_base As SqlParameter
			Get
				' Decimal with no precision or scale set here.
				Return New SqlParameter("@Valor_base", SqlDbType.Decimal, 0)
			End Get
		End Property
			
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' The actual database column names. Their case differs from PropertyNames, for example
	''' "terminal" here against "Terminal" there; only Id matches in both.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "Id"
		Public Const Terminal As String = "terminal"
		Public Const Inicial As String = "inicial"
		Public Const Fecha_inicial As String = "fecha_inicial"
		Public Const Final As String = "final"
		Public Const Fecha_final As String = "fecha_final"
		Public Const Usuario As String = "usuario"
		Public Const Vendedor As String = "vendedor"
		Public Const Valor_base As String = "valor_base"

		''' <summary>
		''' The lookup table is built on the first call and reused afterwards. Hashtable keys are
		''' case-sensitive, so ToPropertyName("terminal") returns "Terminal", while
		''' ToPropertyName("Terminal") or any unknown name returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _cierrescaja.PropertyNames.Id
				ht(Terminal) = _cierrescaja.PropertyNames.Terminal
				ht(Inicial) = _cierrescaja.PropertyNames.Inicial
				ht(Fecha_inicial) = _cierrescaja.PropertyNames.Fecha_inicial
				ht(Final) = _cierrescaja.PropertyNames.Final
				ht(Fecha_final) = _cierrescaja.PropertyNames.Fecha_final
				ht(Usuario) = _cierrescaja.PropertyNames.Usuario
				ht(Vendedor) = _cierrescaja.PropertyNames.Vendedor
				ht(Valor_base) = _cierrescaja.PropertyNames.Valor_base

			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared across all instances and filled once by ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing			
	End Class
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Terminal As String = "Terminal"
		Public Const Inicial As String = "Inicial"
		Public Const Fecha_inicial As String = "Fecha_inicial"
		Public Const Final As String = "Final"
		Public Const Fecha_final As String = "Fecha_final"
		Public Const Usuario As String = "Usuario"
		Public Const Vendedor As String = "Vendedor"
		Public Const Valor_base As String = "Valor_base"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName: "Fecha_final" gives "fecha_final", while
		''' "fecha_final" finds no key and returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _cierrescaja.ColumnNames.Id
				ht(Terminal) = _cierrescaja.ColumnNames.Terminal
				ht(Inicial) = _cierrescaja.ColumnNames.Inicial
				ht(Fecha_inicial) = _cierrescaja.ColumnNames.Fecha_inicial
				ht(Final) = _cierrescaja.ColumnNames.Final
				ht(Fecha_final) = _cierrescaja.ColumnNames.Fecha_final
				ht(Usuario) = _cierrescaja.ColumnNames.Usuario
				ht(Vendedor) = _cierrescaja.ColumnNames.Vendedor
				ht(Valor_base) = _cierrescaja.ColumnNames.Valor_base

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Separate shared cache from the one in ColumnNames; ToColumnName fills it on first use.
		''' </summary>
		Shared Private ht As Hashtable = Nothing			
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string-view properties, each being the property name prefixed with "s_".
	''' </summary>
	Public class StringPropertyNames
	
		Public Const Id As String = "s_Id"
		Public Const Terminal As String = "s_Terminal"
		Public Const Inicial As String = "s_Inicial"
		Public Const Fecha_inicial As String = "s_Fecha_inicial"
		Public Const Final As String = "s_Final"
		Public Const Fecha_final As String = "s_Fecha_final"
		Public Const Usuario As String = "s_Usuario"
		Public Const Vendedor As String = "s_Vendedor"
		Public Const Valor_base As String = "s_Valor_base"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Each typed property reads and writes the current row through the base class, keyed by
		''' the ColumnNames constant. A column rename therefore needs only that constant changed.
		''' </summary>
		Public Overridable Property Id As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property
		
		Public Overridable Property Terminal As String
			Get
				Return MyBase.GetString(ColumnNames.Terminal)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Terminal, Value)
			End Set
		End Property
		
		Public Overridable Property Inicial As String
			Get
				Return MyBase.GetString(ColumnNames.Inicial)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Inicial, Value)
			End Set
		End Property
		
		''' <summary>
		''' The base DateTime accessors handle conversion to and from the row value.
		''' </summary>
		Public Overridable Property Fecha_inicial As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha_inicial)
			End Get
			Set(Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha_inicial, Value)
			End Set
		End Property
		
		Public Overridable Property Final As String
			Get
				Return MyBase.GetString(ColumnNames.Final)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Final, Value)
			End Set
		End Property
		
		Public Overridable Property Fecha_final As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha_final)
			End Get
			Set(Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha_final, Value)
			End Set
		End Property
		
		Public Overridable Property Usuario As String
			Get
				Return MyBase.GetString(ColumnNames.Usuario)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Usuario, Value)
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
		
		''' <summary>
		''' Stored and read as Decimal through the base accessors; the string form is s_Valor_base.
		''' </summary>
		Public Overridable Property Valor_base As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor_base)
			End Get
			Set(Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor_base, Value)
			End Set
		End Property
		
#End Region	

#Region "String Properties" 

		''' <summary>
		''' A null column reads as an empty string. On write, VB string equality treats Nothing as
		''' equal to String.Empty, so both Nothing and "" null the column. Any other text is
		''' converted by the base class and assigned through the Overridable Id property, so an
		''' override still sees the change.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property
		
		''' <summary>
		''' String columns follow the same pattern; an empty string can never be stored as a value
		''' through this property, only as null.
		''' </summary>
		Public Overridable Property s_Terminal As String
			Get
				If Me.IsColumnNull(ColumnNames.Terminal) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Terminal)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Terminal)
				Else
					Me.Terminal = MyBase.SetStringAsString(ColumnNames.Terminal, Value)
				End If
			End Set
		End Property
		
		Public Overridable Property s_Inicial As String
			Get
				If Me.IsColumnNull(ColumnNames.Inicial) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Inicial)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Inicial)
				Else
					Me.Inicial = MyBase.SetStringAsString(ColumnNames.Inicial, Value)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Non-empty text is converted to a DateTime by SetDateTimeAsString before being assigned
		''' through Fecha_inicial.
		''' </summary>
		Public Overridable Property s_Fecha_inicial As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha_inicial) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Fecha_inicial)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha_inicial)
				Else
					Me.Fecha_inicial = MyBase.SetDateTimeAsString(ColumnNames.Fecha_inicial, Value)
				End If
			End Set
		End Property
		
		Public Overridable Property s_Final As String
			Get
				If Me.IsColumnNull(ColumnNames.Final) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Final)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Final)
				Else
					Me.Final = MyBase.SetStringAsString(ColumnNames.Final, Value)
				End If
			End Set
		End Property
		
		Public Overridable Property s_Fecha_final As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha_final) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Fecha_final)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha_final)
				Else
					Me.Fecha_final = MyBase.SetDateTimeAsString(ColumnNames.Fecha_final, Value)
				End If
			End Set
		End Property
		
		Public Overridable Property s_Usuario As String
			Get
				If Me.IsColumnNull(ColumnNames.Usuario) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Usuario)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Usuario)
				Else
					Me.Usuario = MyBase.SetStringAsString(ColumnNames.Usuario, Value)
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
		''' Non-empty text is converted to Decimal by SetDecimalAsString, then assigned through
		''' Valor_base.
		''' </summary>
		Public Overridable Property s_Valor_base As String
			Get
				If Me.IsColumnNull(ColumnNames.Valor_base) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Valor_base)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Valor_base)
				Else
					Me.Valor_base = MyBase.SetDecimalAsString(ColumnNames.Valor_base, Value)
				End If
			End Set
		End Property
		
#End Region	
	
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_cierrescajaInsert]" 
	
		Me.CreateParameters(cmd)
		
		Dim p As SqlParameter
		p = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output
	
		Return cmd
	
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_cierrescajaUpdate]" 
	
		Me.CreateParameters(cmd)
	
		Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_cierrescajaDelete]" 
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

	
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column, tying each to its source column and the row's current values.
	''' The base class can then fill the command from each changed row, and any later edit to
	''' Parameters or ColumnNames flows into insert and update alike.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Terminal)
		p.SourceColumn = ColumnNames.Terminal
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Inicial)
		p.SourceColumn = ColumnNames.Inicial
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha_inicial)
		p.SourceColumn = ColumnNames.Fecha_inicial
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Final)
		p.SourceColumn = ColumnNames.Final
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha_final)
		p.SourceColumn = ColumnNames.Fecha_final
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Usuario)
		p.SourceColumn = ColumnNames.Usuario
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Vendedor)
		p.SourceColumn = ColumnNames.Vendedor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor_base)
		p.SourceColumn = ColumnNames.Valor_base
		p.SourceVersion = DataRowVersion.Current


	
	End Sub	

End Class
