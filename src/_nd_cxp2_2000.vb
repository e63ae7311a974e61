' Maps the nd_cxp2_2000 source onto a SqlClientEntity and exposes each of its nine columns twice:
' as a typed property, and as a string property that treats null as empty text. Loading runs
' stored procedures through LoadFromSql. Saving is driven by the insert, update and delete
' commands built here, whose parameters are bound to data columns by the names in ColumnNames.
' Where and Aggregate hand out clause objects, built on first use, whose parameters register
' themselves with the entity's Query as soon as they are read. FlushData discards both clause
' objects, so the next access starts from empty caches.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads


''' <summary>
''' Declared MustInherit, so it is used through a derived class, which can override the Overridable
''' loaders and properties.
''' </summary>
Public MustInherit Class _nd_cxp2_2000
	Inherits SqlClientEntity

	''' <summary>
	''' The query source and the mapping name are set to the same fixed name, so dynamic queries and
	''' column mapping target the same source.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "nd_cxp2_2000"
		Me.MappingName = "nd_cxp2_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality conditions on the entity's query. Each column property here caches one
    ''' parameter, so reading Where.Valor twice yields the same object and registers it only once.
    ''' To put two conditions on the same column, such as a lower and an upper bound, read
    ''' TearOff.Valor instead, which registers a new parameter on each read.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Every property read constructs a new WhereParameter and adds it to the query at once, so
		''' merely reading a property, even in a debugger watch, adds a condition.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' The parameter pairs the column name with a freshly built SqlParameter and starts
			''' with Equal as its operand.
			''' </summary>
			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' Reaches the entity through the enclosing clause's private field, which a
					' nested class in VB is allowed to read.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Id() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Factura() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Factura, Parameters.Factura, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Descripcion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Naturaleza() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Naturaleza, Parameters.Naturaleza, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cuentacontable() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CCOSTOS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Set once by the constructor and shared by all the properties, so their parameters
			''' land in the same entity's query.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' The first read takes one parameter from TearOff and keeps it. Later reads return that
		''' cached object, so its value can be set across several statements without adding another
		''' condition.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Id() As WhereParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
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

		Public ReadOnly Property CCOSTOS() As WhereParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. Nothing means no parameter is cached for that column yet, and
		''' the next read of its property will add one to the query.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Id_W As WhereParameter = Nothing
		Private _Factura_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Naturaleza_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _CCOSTOS_W As WhereParameter = Nothing


		''' <summary>
		''' Clearing only the caches would leave earlier conditions registered in the query.
		''' Flushing only the query would leave the caches holding parameters that property reads
		''' then return without registering them again. The two steps therefore go together.
		''' </summary>
		Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Id_W = Nothing
		_Factura_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Naturaleza_W = Nothing
		_Anulado_W = Nothing
		_Cuentacontable_W = Nothing
		_CCOSTOS_W = Nothing
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity is kept as a BusinessEntity, whose Query receives every parameter created
		''' through this clause.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Built on first use and then reused, so all tear-off reads share one instance tied to
		''' this clause.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffWhereParameter = Nothing
	
		Private _entity As BusinessEntity
    End Class

	''' <summary>
	''' Created on first access with this entity. FlushData sets the field back to Nothing, so the
	''' next access builds a clause with empty caches.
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
    ''' Mirrors WhereClause for aggregate columns. The column properties cache one
    ''' AggregateParameter each, TearOff adds a new one per read, and AggregateClauseReset clears
    ''' both the caches and the query's aggregate list.
    ''' </summary>
    Public Class AggregateClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created on first use, so every aggregate tear-off read in this clause goes through one
		''' shared instance.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "TearOff's"
		''' <summary>
		''' Each read builds an AggregateParameter for one column and adds it to the query straight
		''' away. Unlike the where tear-offs, no operand is given at construction.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Numero() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Id() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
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
		''' Cached like the where properties: the first read registers one parameter, and later
		''' reads return that same object.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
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

		Public ReadOnly Property CCOSTOS() As AggregateParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
			End Get
		End Property

		''' <summary>
		''' One slot per column. Nothing means the next read of that column's property will register
		''' a new aggregate parameter.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Id_W As AggregateParameter = Nothing
		Private _Factura_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Naturaleza_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Cuentacontable_W As AggregateParameter = Nothing
		Private _CCOSTOS_W As AggregateParameter = Nothing


		''' <summary>
		''' Same pairing as WhereClauseReset: the cached parameters are dropped together with
		''' FlushAggregateParameters, so the caches and the query's list stay in step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Id_W = Nothing
		_Factura_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Naturaleza_W = Nothing
		_Anulado_W = Nothing
		_Cuentacontable_W = Nothing
		_CCOSTOS_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _tearOff As TearOffAggregateParameter = Nothing

		Private _entity As BusinessEntity
    End Class	

	''' <summary>
	''' Created lazily like Where, and likewise discarded by FlushData.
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
	''' Adds nothing to the base behaviour; it gives derived classes a point to override.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' The clause fields are dropped before the base flush, so later Where and Aggregate reads
	''' build new clause objects instead of returning parameters cached for the earlier state.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub
		
#Region "Query Methods"
		''' <summary>
		''' Runs the LoadAll procedure with no arguments, hence the Nothing dictionary, and returns
		''' the base loader's result.
		''' </summary>
		Public Function LoadAll() As Boolean
		
			Dim parameters As ListDictionary = Nothing
			
			' The SchemaStoredProcedure prefix goes inside the brackets, directly before the
			' procedure name.
			Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nd_cxp2_2000LoadAll]", parameters, CommandType.StoredProcedure)
		
		End Function
		
		Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean
	
			Dim parameters As ListDictionary = New ListDictionary()
			parameters.Add(_nd_cxp2_2000.Parameters.Id, Id)
		
			Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nd_cxp2_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
		
		End Function

#End Region	
		
	#Region "Properties"
	
				''' <summary>
				''' The typed accessors read and write the current row through the base class by
				''' column name, so the name used must match the ColumnNames constant exactly.
				''' </summary>
				Public Overridable Property Numero As String 
					Get
						Return MyBase.GetString(ColumnNames.Numero)
					End Get
					Set
						MyBase.SetString(ColumnNames.Numero, Value)
					End Set
				End Property
		
				Public Overridable Property Id As Integer 
					Get
						Return MyBase.GetInteger(ColumnNames.Id)
					End Get
					Set
						MyBase.SetInteger(ColumnNames.Id, Value)
					End Set
				End Property
		
				Public Overridable Property Factura As String 
					Get
						Return MyBase.GetString(ColumnNames.Factura)
					End Get
					Set
						MyBase.SetString(ColumnNames.Factura, Value)
					End Set
				End Property
		
				Public Overridable Property Descripcion As String 
					Get
						Return MyBase.GetString(ColumnNames.Descripcion)
					End Get
					Set
						MyBase.SetString(ColumnNames.Descripcion, Value)
					End Set
				End Property
		
				''' <summary>
				''' Decimal column; its text form is handled by s_Valor below.
				''' </summary>
				Public Overridable Property Valor As Decimal 
					Get
						Return MyBase.GetDecimal(ColumnNames.Valor)
					End Get
					Set
						MyBase.SetDecimal(ColumnNames.Valor, Value)
					End Set
				End Property
		
				Public Overridable Property Naturaleza As Integer 
					Get
						Return MyBase.GetInteger(ColumnNames.Naturaleza)
					End Get
					Set
						MyBase.SetInteger(ColumnNames.Naturaleza, Value)
					End Set
				End Property
		
				Public Overridable Property Anulado As Integer 
					Get
						Return MyBase.GetInteger(ColumnNames.Anulado)
					End Get
					Set
						MyBase.SetInteger(ColumnNames.Anulado, Value)
					End Set
				End Property
		
				Public Overridable Property Cuentacontable As String 
					Get
						Return MyBase.GetString(ColumnNames.Cuentacontable)
					End Get
					Set
						MyBase.SetString(ColumnNames.Cuentacontable, Value)
					End Set
				End Property
		
				Public Overridable Property CCOSTOS As String 
					Get
						Return MyBase.GetString(ColumnNames.CCOSTOS)
					End Get
					Set
						MyBase.SetString(ColumnNames.CCOSTOS, Value)
					End Set
				End Property
		

	#End Region	
	
	#Region "String Properties"

			''' <summary>
			''' String views of the columns. A null column reads as empty text, and assigning empty
			''' text stores null, so null and empty text cannot be told apart through these
			''' properties.
			''' </summary>
			Public Overridable Property s_Numero As String
				Get
					If Me.IsColumnNull(ColumnNames.Numero) Then
						Return String.Empty
					Else
						Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
				End Get
				Set
					' In VB, comparing Nothing with String.Empty by = yields True, so assigning
					' Nothing also sets the column to null.
					If Value = String.Empty Then
						Me.SetColumnNull(ColumnNames.Numero)
					Else
						' Converts through the base SetStringAsString and assigns via the typed
						' property rather than directly. As a result, an override of Numero in a
						' derived class also runs for string assignments.
						Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
					End If
				End Set
			End Property

			Public Overridable Property s_Id As String
				Get
					If Me.IsColumnNull(ColumnNames.Id) Then
						Return String.Empty
					Else
						' The integer is formatted as text by GetIntegerAsString. Assigning "42"
						' to s_Id converts it with SetIntegerAsString and then sets Id through its
						' typed property.
						Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
				End Get
				Set
					If Value = String.Empty Then
						Me.SetColumnNull(ColumnNames.Id)
					Else
						Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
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
				Set
					If Value = String.Empty Then
						Me.SetColumnNull(ColumnNames.Factura)
					Else
						Me.Factura = MyBase.SetStringAsString(ColumnNames.Factura, Value)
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
				Set
					If Value = String.Empty Then
						Me.SetColumnNull(ColumnNames.Descripcion)
					Else
						Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
					End If
				End Set
			End Property

			Public Overridable Property s_Valor As String
				Get
					If Me.IsColumnNull(ColumnNames.Valor) Then
						Return String.Empty
					Else
						' Worked example: assigning "12.5" to s_Valor passes it to
						' SetDecimalAsString and stores the result through Valor. Assigning ""
						' instead marks the valor column null, and reading s_Valor afterwards
						' returns "".
						Return MyBase.GetDecimalAsString(ColumnNames.Valor)
				End If
				End Get
				Set
					If Value = String.Empty Then
						Me.SetColumnNull(ColumnNames.Valor)
					Else
						Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
					End If
				End Set
			End Property

			Public Overridable Property s_Naturaleza As String
				Get
					If Me.IsColumnNull(ColumnNames.Naturaleza) Then
						Return String.Empty
					Else
						Return MyBase.GetIntegerAsString(ColumnNames.Naturaleza)
				End If
				End Get
				Set
					If Value = String.Empty Then
						Me.SetColumnNull(ColumnNames.Naturaleza)
					Else
						Me.Naturaleza = MyBase.SetIntegerAsString(ColumnNames.Naturaleza, Value)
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
				Set
					If Value = String.Empty Then
						Me.SetColumnNull(ColumnNames.Anulado)
					Else
						Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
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
				Set
					If Value = String.Empty Then
						Me.SetColumnNull(ColumnNames.Cuentacontable)
					Else
						Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, Value)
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
				Set
					If Value = String.Empty Then
						Me.SetColumnNull(ColumnNames.CCOSTOS)
					Else
						Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
					End If
				End Set
			End Property


	#End Region  
	
	#Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter on every read, so one definition can be added to
	''' several commands or where parameters. A SqlParameter object can belong to only one parameter
	''' collection at a time.
	''' </summary>
	Protected class Parameters 
	
				Public Shared ReadOnly Property Numero As SqlParameter
					Get
						' Fixed-width Char of length 12. Factura below is a variable-width VarChar
						' with the same length.
						Return New SqlParameter("@Numero", SqlDbType.Char, 12)
					End Get
				End Property
		
				Public Shared ReadOnly Property Id As SqlParameter
					Get
						' Size 0 is given for the Int and Decimal parameters; only the Char and
						' VarChar ones carry a length.
						Return New SqlParameter("@Id", SqlDbType.Int, 0)
					End Get
				End Property
		
				Public Shared ReadOnly Property Factura As SqlParameter
					Get
						Return New SqlParameter("@Factura", SqlDbType.VarChar, 12)
					End Get
				End Property
		
				Public Shared ReadOnly Property Descripcion As SqlParameter
					Get
						Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
					End Get
				End Property
		
				Public Shared ReadOnly Property Valor As SqlParameter
					Get
						Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
					End Get
				End Property
		
				Public Shared ReadOnly Property Naturaleza As SqlParameter
					Get
						Return New SqlParameter("@Naturaleza", SqlDbType.Int, 0)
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
		
				Public Shared ReadOnly Property CCOSTOS As SqlParameter
					Get
						Return New SqlParameter("@CCOSTOS", SqlDbType.Char, 20)
					End Get
				End Property
		
	End Class
	#End Region	
	
	#Region "Parameter TypeMap"
		
	''' <summary>
	''' Database column names, all lower case except CCOSTOS. They are the keys used for row access,
	''' for parameter SourceColumn binding and for where conditions.
	''' </summary>
	Public class ColumnNames
		
			Public Const Numero As String = "numero"
			Public Const Id As String = "id"
			Public Const Factura As String = "factura"
			Public Const Descripcion As String = "descripcion"
			Public Const Valor As String = "valor"
			Public Const Naturaleza As String = "naturaleza"
			Public Const Anulado As String = "anulado"
			Public Const Cuentacontable As String = "cuentacontable"
			Public Const CCOSTOS As String = "CCOSTOS"

		''' <summary>
		''' Maps a column name to its property name using a Hashtable filled on the first call.
		''' Hashtable keys compare case-sensitively, so "numero" yields "Numero", while "Numero"
		''' yields Nothing, as does any name not listed.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
					' Keys are the ColumnNames constants and values the PropertyNames constants,
					' one entry per column.
					ht(Numero) = _nd_cxp2_2000.PropertyNames.Numero
					ht(Id) = _nd_cxp2_2000.PropertyNames.Id
					ht(Factura) = _nd_cxp2_2000.PropertyNames.Factura
					ht(Descripcion) = _nd_cxp2_2000.PropertyNames.Descripcion
					ht(Valor) = _nd_cxp2_2000.PropertyNames.Valor
					ht(Naturaleza) = _nd_cxp2_2000.PropertyNames.Naturaleza
					ht(Anulado) = _nd_cxp2_2000.PropertyNames.Anulado
					ht(Cuentacontable) = _nd_cxp2_2000.PropertyNames.Cuentacontable
					ht(CCOSTOS) = _nd_cxp2_2000.PropertyNames.CCOSTOS

			End If
			
			' A missing key makes the Hashtable return Nothing, which CType passes through as a
			' Nothing string rather than throwing.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by all instances; it stays Nothing until the first ToPropertyName call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
    End Class
		
	''' <summary>
	''' Names of the typed properties. ToColumnName is the reverse of ColumnNames.ToPropertyName and
	''' uses its own lazily built table.
	''' </summary>
	Public class PropertyNames
		
			Public Const Numero As String = "Numero"
			Public Const Id As String = "Id"
			Public Const Factura As String = "Factura"
			Public Const Descripcion As String = "Descripcion"
			Public Const Valor As String = "Valor"
			Public Const Naturaleza As String = "Naturaleza"
			Public Const Anulado As String = "Anulado"
			Public Const Cuentacontable As String = "Cuentacontable"
			Public Const CCOSTOS As String = "CCOSTOS"

		''' <summary>
		''' Same lookup in the other direction: "Valor" gives "valor", and a name with the wrong
		''' case or one not listed gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
					ht(Numero) = _nd_cxp2_2000.ColumnNames.Numero
					ht(Id) = _nd_cxp2_2000.ColumnNames.Id
					ht(Factura) = _nd_cxp2_2000.ColumnNames.Factura
					ht(Descripcion) = _nd_cxp2_2000.ColumnNames.Descripcion
					ht(Valor) = _nd_cxp2_2000.ColumnNames.Valor
					ht(Naturaleza) = _nd_cxp2_2000.ColumnNames.Naturaleza
					ht(Anulado) = _nd_cxp2_2000.ColumnNames.Anulado
					ht(Cuentacontable) = _nd_cxp2_2000.ColumnNames.Cuentacontable
					ht(CCOSTOS) = _nd_cxp2_2000.ColumnNames.CCOSTOS

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' A separate shared table from the one in ColumnNames, filled on the first ToColumnName
		''' call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
    End Class
	
	''' <summary>
	''' Names of the s_ string properties, for callers that address them by name.
	''' </summary>
	Public class StringPropertyNames
		
			Public Const Numero As String = "s_Numero"
			Public Const Id As String = "s_Id"
			Public Const Factura As String = "s_Factura"
			Public Const Descripcion As String = "s_Descripcion"
			Public Const Valor As String = "s_Valor"
			Public Const Naturaleza As String = "s_Naturaleza"
			Public Const Anulado As String = "s_Anulado"
			Public Const Cuentacontable As String = "s_Cuentacontable"
			Public Const CCOSTOS As String = "s_CCOSTOS"

	End Class
	#End Region		

	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nd_cxp2_2000Insert]" 
	
		CreateParameters(cmd)
	
		Dim p As SqlParameter
		' Looks up the parameter by the name of a throwaway one, "@Id". This works only because
		' CreateParameters ran first, since the collection's name indexer throws when no parameter
		' has that name.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output
	
	Return cmd
   
	End Function
	
	''' <summary>
	''' Passes the current values of all nine columns, Id included, as input parameters to the
	''' update procedure.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
 		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nd_cxp2_2000Update]" 
	
		CreateParameters(cmd)
	
	    Return cmd
    
   End Function	
	
	''' <summary>
	''' Only the id is sent, as the single input to the delete procedure.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nd_cxp2_2000Delete]" 
	
	
		Dim p As SqlParameter 
		' A fresh @Id from Parameters is added here, since this command does not go through
		' CreateParameters.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current


	    Return cmd
    
   End Function	
	
	''' <summary>
	''' Adds one parameter per column in a fixed order. Each is bound by SourceColumn to the
	''' matching column, so the adapter fills it from the Current version of each row it saves.
	''' Insert and update share this list, so a column added here reaches both procedures.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand)

		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Factura)
		p.SourceColumn = ColumnNames.Factura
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

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cuentacontable)
		p.SourceColumn = ColumnNames.Cuentacontable
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current


	End Sub	

	
End Class
