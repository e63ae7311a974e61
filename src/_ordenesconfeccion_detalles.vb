Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Abstract, so only a derived class can be created. The constructor sets the table name as both
''' the query source and the mapping name.
''' </summary>
Public MustInherit Class _ordenesconfeccion_detalles
	Inherits SqlClientEntity

		''' <summary>
		''' The table name is written here twice and again inside every procedure name in this
		''' class, so renaming the table means changing all of those strings together.
		''' </summary>
		Public Sub New() 
			Me.QuerySource = "ordenesconfeccion_detalles"
			Me.MappingName = "ordenesconfeccion_detalles"
		End Sub

	''' <summary>
	''' This only forwards to the base class. It is an Overrides member that is not NotOverridable,
	''' so a derived class can override it again, call MyBase.AddNew and then set column values on
	''' the new row through the typed properties.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
		End Sub
					
	Public Overrides Sub FlushData()
		' Dropping the cached clause objects means the next Where or Aggregate access starts with
		' empty per-column caches. Otherwise those caches would hand back parameters tied to the
		' query state that MyBase.FlushData clears.
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' LoadAll is not Overridable, unlike LoadByPrimaryKey. A derived class can hide it with
	''' Shadows but cannot override it, so callers holding a base reference always reach this
	''' version.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' LoadFromSql gets Nothing here, not an empty ListDictionary, while LoadByPrimaryKey
		' passes a filled one.
		Dim parameters As ListDictionary = Nothing
		
    	
		' No parameters are passed. The procedure name is the SchemaStoredProcedure prefix
		' followed by the fixed name, all inside one pair of brackets.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesconfeccion_detallesLoadAll]", parameters, CommandType.StoredProcedure)
		
	End Function

	''' <summary>
	''' Id is the only key. The result is whatever LoadFromSql returns.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		' The ListDictionary maps each SqlParameter object to its value. For Id = 7 it holds one
		' entry, a new Int parameter named @Id paired with 7, and LoadFromSql runs the
		' LoadByPrimaryKey procedure with that pair.
		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_ordenesconfeccion_detalles.Parameters.Id, Id)

		
		' The procedure name is built the same way as in LoadAll, with SchemaStoredProcedure
		' inside the brackets, so both loads always use the same prefix.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesconfeccion_detallesLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every read. ADO.NET lets a parameter belong to
	''' only one collection, so fresh instances let every command, where parameter and aggregate
	''' parameter own its own copy.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Char is fixed length, unlike the VarChar parameters, but the Size of 12 still caps what
		''' is sent. A 14-character Numero goes out as its first 12 characters.
		''' </summary>
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' Only 3 characters fit. Under the rule noted at Descripcion, a value of "ABCD" is sent as
		''' "ABC".
		''' </summary>
		Public Shared ReadOnly Property Asignacion As SqlParameter
			Get
				Return New SqlParameter("@Asignacion", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		''' <summary>
		''' Up to 50 characters are sent. Neither Referencia nor s_Referencia checks the length, so
		''' a longer value stays whole in the row and is cut only when a save sends it.
		''' </summary>
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 50)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				' For text parameters, Size is the most characters SqlClient sends, and a longer
				' value is cut to this length. The same applies to every VarChar and Char
				' parameter here.
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 1000)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cantidad As SqlParameter
			Get
				' Precision and scale stay at 0 for every Decimal parameter, so SqlClient takes
				' them from each value sent. For Int parameters the size of 0 is not used.
				Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' The Size of 15 limits the unit text. The upper-case parameter name must match the name
		''' the procedures declare, as noted at CreateParameters.
		''' </summary>
		Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
			Get
				Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
			End Get
		End Property
		
		''' <summary>
		''' Lote allows 20 characters. A 25-character lot value would be sent as its first 20.
		''' </summary>
		Public Shared ReadOnly Property Lote As SqlParameter
			Get
				Return New SqlParameter("@Lote", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' At 4000, Rollo has the largest text size in this class. A value of 5000 characters is
		''' sent as its first 4000 characters.
		''' </summary>
		Public Shared ReadOnly Property Rollo As SqlParameter
			Get
				Return New SqlParameter("@Rollo", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		''' <summary>
		''' Precision and scale are inferred from each value. For example, 12.345 is sent with
		''' precision 5 and scale 3, and 1000 with precision 4 and scale 0.
		''' </summary>
		Public Shared ReadOnly Property Consumo As SqlParameter
			Get
				Return New SqlParameter("@Consumo", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' This is built the same way as Consumo, with a fresh Decimal parameter on every read.
		''' </summary>
		Public Shared ReadOnly Property Consumosubtotal As SqlParameter
			Get
				Return New SqlParameter("@Consumosubtotal", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Valor uses the same Decimal setup as the other amount columns, with precision and scale
		''' taken from each value.
		''' </summary>
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Subtotal As SqlParameter
			Get
				Return New SqlParameter("@Subtotal", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' Anulado and ENSAMBLADO are int, not bit, and nothing in this class limits them
				' to 0 and 1.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' Ccostos is fixed-length Char with Size 20, so text longer than 20 characters is cut when
		''' sent.
		''' </summary>
		Public Shared ReadOnly Property Ccostos As SqlParameter
			Get
				Return New SqlParameter("@Ccostos", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
			Get
				Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' These names are the keys for every get and set in this class and the SourceColumn of every
	''' command parameter. They must therefore match the column names of the results the procedures
	''' return. UNIDADMEDIDA and ENSAMBLADO are upper case and the rest lower case.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Id As String = "id"
		Public Const Asignacion As String = "asignacion"
		Public Const Referencia As String = "referencia"
		Public Const Descripcion As String = "descripcion"
		Public Const Cantidad As String = "cantidad"
		''' <summary>
		''' For UNIDADMEDIDA and ENSAMBLADO, the column name and the property name are the same
		''' string, so both maps return these inputs unchanged.
		''' </summary>
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const Lote As String = "lote"
		Public Const Rollo As String = "rollo"
		Public Const Consumo As String = "consumo"
		Public Const Consumosubtotal As String = "consumosubtotal"
		Public Const Valor As String = "valor"
		Public Const Subtotal As String = "subtotal"
		Public Const Anulado As String = "anulado"
		Public Const Ccostos As String = "ccostos"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"

		''' <summary>
		''' The table is built on the first call and shared by all instances. A name that is not
		''' listed gives Nothing.
		''' </summary>
		Shared Function ToPropertyName(ByVal columnName As String) As String

			' ht is Nothing only before the first call. That call fills all 16 entries, and every
			' later call goes straight to the lookup below.
			If ht Is Nothing Then
				
				' A Hashtable built this way uses the default comparer, which is case-sensitive
				' for string keys, so only the exact spellings in this class match.
				ht = new Hashtable
				
				' Inside ColumnNames, a bare Numero means ColumnNames.Numero. The key is therefore
				' "numero" and the value is "Numero".
				ht(Numero) = _ordenesconfeccion_detalles.PropertyNames.Numero
				ht(Id) = _ordenesconfeccion_detalles.PropertyNames.Id
				ht(Asignacion) = _ordenesconfeccion_detalles.PropertyNames.Asignacion
				ht(Referencia) = _ordenesconfeccion_detalles.PropertyNames.Referencia
				ht(Descripcion) = _ordenesconfeccion_detalles.PropertyNames.Descripcion
				ht(Cantidad) = _ordenesconfeccion_detalles.PropertyNames.Cantidad
				ht(UNIDADMEDIDA) = _ordenesconfeccion_detalles.PropertyNames.UNIDADMEDIDA
				ht(Lote) = _ordenesconfeccion_detalles.PropertyNames.Lote
				ht(Rollo) = _ordenesconfeccion_detalles.PropertyNames.Rollo
				ht(Consumo) = _ordenesconfeccion_detalles.PropertyNames.Consumo
				ht(Consumosubtotal) = _ordenesconfeccion_detalles.PropertyNames.Consumosubtotal
				ht(Valor) = _ordenesconfeccion_detalles.PropertyNames.Valor
				ht(Subtotal) = _ordenesconfeccion_detalles.PropertyNames.Subtotal
				ht(Anulado) = _ordenesconfeccion_detalles.PropertyNames.Anulado
				ht(Ccostos) = _ordenesconfeccion_detalles.PropertyNames.Ccostos
				ht(ENSAMBLADO) = _ordenesconfeccion_detalles.PropertyNames.ENSAMBLADO

			End If

			' For example, "consumosubtotal" gives "Consumosubtotal". "Consumosubtotal" or
			' "CONSUMOSUBTOTAL" finds no key, and the Nothing that comes back passes through CType
			' as a Nothing String.
			Return CType(ht(columnName), String)

		End Function
		
		''' <summary>
		''' Because this field is Shared, one table serves every instance and every derived class.
		''' PropertyNames keeps its own separate ht of the same shape.
		''' </summary>
		Private Shared ht As Hashtable = Nothing

	End Class
	#End Region	

	#Region "PropertyNames"
	''' <summary>
	''' Each value is spelled exactly like the typed property of the same name in this class, such
	''' as "Consumosubtotal" for Consumosubtotal, so these strings can name those properties.
	''' </summary>
	Public class PropertyNames

		Public Const Numero As String = "Numero"
		Public Const Id As String = "Id"
		Public Const Asignacion As String = "Asignacion"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Cantidad As String = "Cantidad"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const Lote As String = "Lote"
		Public Const Rollo As String = "Rollo"
		Public Const Consumo As String = "Consumo"
		Public Const Consumosubtotal As String = "Consumosubtotal"
		Public Const Valor As String = "Valor"
		Public Const Subtotal As String = "Subtotal"
		Public Const Anulado As String = "Anulado"
		Public Const Ccostos As String = "Ccostos"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName. It is also built on first call and shared, and
		''' unlisted names give Nothing.
		''' </summary>
		Shared Function ToColumnName(ByVal propertyName As String) As String

			' This uses the same lazy fill as ColumnNames, but the keys are property names,
			' because inside PropertyNames a bare Numero means PropertyNames.Numero.
			If ht Is Nothing Then
				
				ht = new Hashtable
				
				ht(Numero) = _ordenesconfeccion_detalles.ColumnNames.Numero
				ht(Id) = _ordenesconfeccion_detalles.ColumnNames.Id
				ht(Asignacion) = _ordenesconfeccion_detalles.ColumnNames.Asignacion
				ht(Referencia) = _ordenesconfeccion_detalles.ColumnNames.Referencia
				ht(Descripcion) = _ordenesconfeccion_detalles.ColumnNames.Descripcion
				ht(Cantidad) = _ordenesconfeccion_detalles.ColumnNames.Cantidad
				ht(UNIDADMEDIDA) = _ordenesconfeccion_detalles.ColumnNames.UNIDADMEDIDA
				ht(Lote) = _ordenesconfeccion_detalles.ColumnNames.Lote
				ht(Rollo) = _ordenesconfeccion_detalles.ColumnNames.Rollo
				ht(Consumo) = _ordenesconfeccion_detalles.ColumnNames.Consumo
				ht(Consumosubtotal) = _ordenesconfeccion_detalles.ColumnNames.Consumosubtotal
				ht(Valor) = _ordenesconfeccion_detalles.ColumnNames.Valor
				ht(Subtotal) = _ordenesconfeccion_detalles.ColumnNames.Subtotal
				ht(Anulado) = _ordenesconfeccion_detalles.ColumnNames.Anulado
				ht(Ccostos) = _ordenesconfeccion_detalles.ColumnNames.Ccostos
				ht(ENSAMBLADO) = _ordenesconfeccion_detalles.ColumnNames.ENSAMBLADO

			End If

			' For example, "Ccostos" gives "ccostos". "ccostos" gives Nothing, because that
			' spelling is a column name and not a key in this table.
			Return CType(ht(propertyName), String)

		End Function
		
		Private Shared ht As Hashtable = Nothing

	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' These are the names of the s_ properties, which expose each column as text.
	''' </summary>
	Public class StringPropertyNames

		''' <summary>
		''' Each value is "s_" followed by the matching PropertyNames value, and it must equal the
		''' name of the s_ property it stands for. Renaming either one means changing the other.
		''' </summary>
		Public Const Numero As String = "s_Numero"
		Public Const Id As String = "s_Id"
		Public Const Asignacion As String = "s_Asignacion"
		Public Const Referencia As String = "s_Referencia"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Cantidad As String = "s_Cantidad"
		Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
		Public Const Lote As String = "s_Lote"
		Public Const Rollo As String = "s_Rollo"
		Public Const Consumo As String = "s_Consumo"
		Public Const Consumosubtotal As String = "s_Consumosubtotal"
		Public Const Valor As String = "s_Valor"
		Public Const Subtotal As String = "s_Subtotal"
		Public Const Anulado As String = "s_Anulado"
		Public Const Ccostos As String = "s_Ccostos"
		Public Const ENSAMBLADO As String = "s_ENSAMBLADO"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' The typed properties read and write the row's column by name through the base class,
		''' with no null check here, unlike the s_ versions.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				' Like every typed property, this reads the row by its column name ("numero"), not
				' by its property name.
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				' Nothing here checks the length. A value longer than 12 characters stays whole in
				' the row and is cut to 12 only when a save sends @Numero.
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable Property Id As Integer
			Get
				' Id is the value LoadByPrimaryKey filters on and the value the delete command
				' sends as @Id.
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				' On a new row, the value set here is overwritten by the insert's @Id output. On
				' an existing row, it is the value the update and delete commands send as @Id.
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Asignacion As String
			Get
				Return MyBase.GetString(ColumnNames.Asignacion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Asignacion, Value)
			End Set
		End Property

		Public Overridable Property Referencia As String
			Get
				Return MyBase.GetString(ColumnNames.Referencia)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Referencia, Value)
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

		Public Overridable Property Cantidad As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidad)
			End Get
			Set(ByVal Value As Decimal)
				' The Decimal written here is later sent as the Decimal @Cantidad, with precision
				' and scale taken from the value itself.
				MyBase.SetDecimal(ColumnNames.Cantidad, Value)
			End Set
		End Property

		Public Overridable Property UNIDADMEDIDA As String
			Get
				Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
			End Set
		End Property

		Public Overridable Property Lote As String
			Get
				Return MyBase.GetString(ColumnNames.Lote)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Lote, Value)
			End Set
		End Property

		Public Overridable Property Rollo As String
			Get
				Return MyBase.GetString(ColumnNames.Rollo)
			End Get
			Set(ByVal Value As String)
				' The row keeps the full string. Only the first 4000 characters are sent when the
				' row is saved.
				MyBase.SetString(ColumnNames.Rollo, Value)
			End Set
		End Property

		Public Overridable Property Consumo As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Consumo)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Consumo, Value)
			End Set
		End Property

		Public Overridable Property Consumosubtotal As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Consumosubtotal)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Consumosubtotal, Value)
			End Set
		End Property

		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property Subtotal As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Subtotal)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Subtotal, Value)
			End Set
		End Property

		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				' Any Integer is accepted, including negative values and values above 1.
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		Public Overridable Property Ccostos As String
			Get
				Return MyBase.GetString(ColumnNames.Ccostos)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Ccostos, Value)
			End Set
		End Property

		Public Overridable Property ENSAMBLADO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
			End Set
		End Property


	#End Region	
	
	#Region "String Properties" 

		''' <summary>
		''' A null column reads as "" instead of going through GetStringAsString.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				' VB's = treats Nothing and "" as equal, so assigning either one stores a database
				' null. The getter reads that null back as "", so through the s_ properties a
				' stored empty string and a null look the same. Every s_ property below follows
				' this pattern.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' The converted value is assigned through the Overridable Numero property
					' rather than stored directly, so an override of Numero in a derived class
					' also runs when s_Numero is set.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Id As String
			Get
				' For Id = 42 this returns the text of 42. For a null id it returns "", like every
				' s_ property.
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' Text such as "42" is turned into an Integer by SetIntegerAsString and stored
					' through the Overridable Id property. Nothing here checks text that is not a
					' whole number; SetIntegerAsString decides what happens to it.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Asignacion As String
			Get
				If Me.IsColumnNull(ColumnNames.Asignacion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Asignacion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Asignacion)
				Else
					Me.Asignacion = MyBase.SetStringAsString(ColumnNames.Asignacion, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Referencia As String
			Get
				If Me.IsColumnNull(ColumnNames.Referencia) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Referencia)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Referencia)
				Else
					Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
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
					Me.SetColumnNull(ColumnNames.Descripcion)
				Else
					Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Cantidad As String
			Get
				If Me.IsColumnNull(ColumnNames.Cantidad) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Cantidad)
				End If
			End Get
			Set(ByVal Value As String)
				' Only the exact empty string (or Nothing) means null. Whitespace or any other
				' text is passed to SetDecimalAsString to be converted.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cantidad)
				Else
					' For "12.5", SetDecimalAsString yields the Decimal 12.5, which is then stored
					' through the Overridable Cantidad property.
					Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_UNIDADMEDIDA As String
			Get
				If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.UNIDADMEDIDA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
				Else
					' A single space is not String.Empty, so " " is stored as text and not as
					' null.
					Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Lote As String
			Get
				If Me.IsColumnNull(ColumnNames.Lote) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Lote)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Lote)
				Else
					Me.Lote = MyBase.SetStringAsString(ColumnNames.Lote, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Rollo As String
			Get
				If Me.IsColumnNull(ColumnNames.Rollo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Rollo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Rollo)
				Else
					' Setting a Rollo longer than 4000 characters succeeds here; the extra
					' characters are lost only when the row is saved.
					Me.Rollo = MyBase.SetStringAsString(ColumnNames.Rollo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Consumo As String
			Get
				If Me.IsColumnNull(ColumnNames.Consumo) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Consumo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consumo)
				Else
					' The same path as s_Cantidad: non-empty text becomes a Decimal and is then
					' stored through the Consumo property.
					Me.Consumo = MyBase.SetDecimalAsString(ColumnNames.Consumo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Consumosubtotal As String
			Get
				If Me.IsColumnNull(ColumnNames.Consumosubtotal) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Consumosubtotal)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consumosubtotal)
				Else
					Me.Consumosubtotal = MyBase.SetDecimalAsString(ColumnNames.Consumosubtotal, Value)
				End If
			End Set
		End Property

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
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Subtotal As String
			Get
				If Me.IsColumnNull(ColumnNames.Subtotal) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Subtotal)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Subtotal)
				Else
					Me.Subtotal = MyBase.SetDecimalAsString(ColumnNames.Subtotal, Value)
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
					Me.SetColumnNull(ColumnNames.Anulado)
				Else
					' s_Anulado = "0" stores the number 0, while s_Anulado = "" stores null. The
					' row holds different values for the two, even though the getter shows "0" and
					' "" respectively.
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Ccostos As String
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

		Public Overridable Property s_ENSAMBLADO As String
			Get
				If Me.IsColumnNull(ColumnNames.ENSAMBLADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ENSAMBLADO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ENSAMBLADO)
				Else
					' Like s_Anulado, this path accepts any whole number that SetIntegerAsString
					' produces, not only 0 and 1.
					Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
				End If
			End Set
		End Property


	#End Region  
	
	#Region "Where Clause"
		''' <summary>
		''' Created on first use and kept for this entity until FlushData discards it.
		''' </summary>
		Public ReadOnly Property Where() As WhereClause
			Get	
				If Me._whereClause Is Nothing Then
					' The clause is given Me, so every condition it creates is added to this
					' entity's own Query.
					Me._whereClause = New WhereClause(Me)			
				End If
	
				Return Me._whereClause
			End Get
		End Property
		
		''' <summary>
		''' All the per-column where caches hang off this one reference, so setting it to Nothing
		''' drops every one of them at once.
		''' </summary>
		Private _whereClause As WhereClause = Nothing
	#End Region	

	''' <summary>
	''' Created on first use like Where, and also discarded by FlushData.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get	
			If Me._aggregateClause Is Nothing Then
				' The aggregate clause also gets Me, so its parameters go into the same Query as
				' the where conditions.
				Me._aggregateClause = New AggregateClause(Me)			
			End If

			Return Me._aggregateClause
		End Get
	End Property
	
	''' <summary>
	''' Like _whereClause, this holds every cached aggregate parameter, and FlushData clears them
	''' all by setting it to Nothing.
	''' </summary>
	Private _aggregateClause As AggregateClause = Nothing		
	
	#Region "WhereClause Class"

	''' <summary>
	''' There are two ways to add a condition. The column properties of this class add one parameter
	''' per column on first access and return that same object afterwards. TearOff adds a new
	''' parameter on every read, which is the way to put two conditions on one column, for example
	''' Cantidad &gt;= 10 and Cantidad &lt;= 50.
	''' </summary>
	Public Class WhereClause

		''' <summary>
		''' The entity is used only for its Query, both in the tear-off properties and in
		''' WhereClauseReset.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' The tear-off object is created once per clause. It is the reads of its properties that
		''' add a new condition each time.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				' There is one tear-off object per clause. It holds only a link back to this
				' clause, so sharing it across reads carries no state from one condition to the
				' next.
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If
	
				Return _tearOff
			End Get
		End Property
		
		''' <summary>
		''' The nested class reaches the private _entity of its WhereClause through _clause, and
		''' that is how each property gets to the entity's Query.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
			
		
			''' <summary>
			''' Every read adds a condition to the entity's query, even a read made only to inspect
			''' it. Each condition starts as Operand.Equal, so set Operator and Value on the
			''' returned object.
			''' </summary>
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Each property pairs a column name from ColumnNames with a new SqlParameter
					' from Parameters. The condition therefore knows both the column to compare
					' and the SQL type and size its value is sent with.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' The condition is added before it is returned, so it is part of the query
					' even if the caller never sets Value on it.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Id() As WhereParameter
				Get
					' Reading TearOff.Id twice adds two Id conditions, while the cached Where.Id
					' adds at most one.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Asignacion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Asignacion, Parameters.Asignacion, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Referencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Cantidad() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Lote() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Lote, Parameters.Lote, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Rollo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Rollo, Parameters.Rollo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consumo, Parameters.Consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumosubtotal() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consumosubtotal, Parameters.Consumosubtotal, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Subtotal() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Subtotal, Parameters.Subtotal, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Ccostos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ENSAMBLADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' This is set once in the constructor and never changed, so a tear-off object always
			''' feeds the clause that created it.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' The first access adds the condition, and later accesses return the same object. Changing
		''' its Value edits that one condition instead of adding another.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				' The Nothing check means the TearOff read, and with it the AddWhereParemeter
				' call, happens at most once per column until WhereClauseReset or FlushData.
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

		Public ReadOnly Property Asignacion() As WhereParameter 
			Get
				If _Asignacion_W Is Nothing Then
					_Asignacion_W = TearOff.Asignacion
				End If
				Return _Asignacion_W
			End Get
		End Property

		Public ReadOnly Property Referencia() As WhereParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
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

		Public ReadOnly Property Cantidad() As WhereParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
			End Get
		End Property

		Public ReadOnly Property UNIDADMEDIDA() As WhereParameter 
			Get
				If _UNIDADMEDIDA_W Is Nothing Then
					_UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
				End If
				Return _UNIDADMEDIDA_W
			End Get
		End Property

		Public ReadOnly Property Lote() As WhereParameter 
			Get
				If _Lote_W Is Nothing Then
					' Mixing both ways adds separate conditions. Reading TearOff.Lote and then
					' Where.Lote puts two Lote conditions in the query, because this cache does
					' not look at earlier tear-offs.
					_Lote_W = TearOff.Lote
				End If
				Return _Lote_W
			End Get
		End Property

		Public ReadOnly Property Rollo() As WhereParameter 
			Get
				If _Rollo_W Is Nothing Then
					_Rollo_W = TearOff.Rollo
				End If
				Return _Rollo_W
			End Get
		End Property

		Public ReadOnly Property Consumo() As WhereParameter 
			Get
				If _Consumo_W Is Nothing Then
					_Consumo_W = TearOff.Consumo
				End If
				Return _Consumo_W
			End Get
		End Property

		Public ReadOnly Property Consumosubtotal() As WhereParameter 
			Get
				If _Consumosubtotal_W Is Nothing Then
					_Consumosubtotal_W = TearOff.Consumosubtotal
				End If
				Return _Consumosubtotal_W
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

		Public ReadOnly Property Subtotal() As WhereParameter 
			Get
				If _Subtotal_W Is Nothing Then
					_Subtotal_W = TearOff.Subtotal
				End If
				Return _Subtotal_W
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

		Public ReadOnly Property Ccostos() As WhereParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As WhereParameter 
			Get
				If _ENSAMBLADO_W Is Nothing Then
					_ENSAMBLADO_W = TearOff.ENSAMBLADO
				End If
				Return _ENSAMBLADO_W
			End Get
		End Property

		''' <summary>
		''' There are sixteen cache slots, one per column. Each slot is filled by its property's
		''' first read and emptied only by WhereClauseReset, or abandoned along with the whole
		''' clause when FlushData drops it.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Id_W As WhereParameter = Nothing
		Private _Asignacion_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Cantidad_W As WhereParameter = Nothing
		Private _UNIDADMEDIDA_W As WhereParameter = Nothing
		Private _Lote_W As WhereParameter = Nothing
		Private _Rollo_W As WhereParameter = Nothing
		Private _Consumo_W As WhereParameter = Nothing
		Private _Consumosubtotal_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Subtotal_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Ccostos_W As WhereParameter = Nothing
		Private _ENSAMBLADO_W As WhereParameter = Nothing


		''' <summary>
		''' Both steps are needed. Clearing only these fields would leave the old conditions in the
		''' query. Flushing only the query would leave these fields pointing at parameters that are
		''' no longer in it, so setting their Value would change nothing.
		''' </summary>
		Public Sub WhereClauseReset()

		' The fields are cleared first and the query is flushed last. After that, the next read of
		' a column property adds a fresh condition.
		_Numero_W = Nothing
		_Id_W = Nothing
		_Asignacion_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Cantidad_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_Lote_W = Nothing
		_Rollo_W = Nothing
		_Consumo_W = Nothing
		_Consumosubtotal_W = Nothing
		_Valor_W = Nothing
		_Subtotal_W = Nothing
		_Anulado_W = Nothing
		_Ccostos_W = Nothing
		_ENSAMBLADO_W = Nothing
			' Conditions added through TearOff have no field in this class, so clearing the fields
			' above does nothing for them; only this call touches them.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		''' <summary>
		''' _tearOff survives WhereClauseReset, since it holds nothing but a link back to this
		''' clause.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
	End Class

	#End Region	

	#Region "Aggregate Clause"
	''' <summary>
	''' Follows the same pattern as WhereClause. The column properties cache one aggregate parameter
	''' each, and TearOff adds a new one on every read.
	''' </summary>
	Public Class AggregateClause

		''' <summary>
		''' This takes the same entity as the WhereClause, but its parameters go into the query's
		''' aggregate list, not its where list.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					' As with WhereClause.TearOff, one tear-off object serves every read for this
					' clause.
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' Every read adds an aggregate parameter to the entity's query.
			''' </summary>
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					' Unlike the where version, no operand is passed. The object is built from the
					' column name and a fresh SqlParameter only.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					' The parameter is added before it is returned, so merely reading this
					' property adds an aggregate to the query.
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

			Public ReadOnly Property Asignacion() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Asignacion, Parameters.Asignacion)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Referencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Referencia, Parameters.Referencia)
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

			Public ReadOnly Property Cantidad() As AggregateParameter
				Get
					' Reading TearOff.Cantidad twice adds two aggregate entries for cantidad, each
					' with its own SqlParameter.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad, Parameters.Cantidad)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Lote() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Lote, Parameters.Lote)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Rollo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Rollo, Parameters.Rollo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consumo, Parameters.Consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumosubtotal() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consumosubtotal, Parameters.Consumosubtotal)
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

			Public ReadOnly Property Subtotal() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Subtotal, Parameters.Subtotal)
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

			Public ReadOnly Property Ccostos() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ccostos, Parameters.Ccostos)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ENSAMBLADO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
		
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				' This is cached like the where properties: the first read adds one aggregate
				' parameter, and later reads return that same object.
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

		Public ReadOnly Property Asignacion() As AggregateParameter 
			Get
				If _Asignacion_W Is Nothing Then
					_Asignacion_W = TearOff.Asignacion
				End If
				Return _Asignacion_W
			End Get
		End Property

		Public ReadOnly Property Referencia() As AggregateParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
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

		Public ReadOnly Property Cantidad() As AggregateParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
			End Get
		End Property

		Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter 
			Get
				If _UNIDADMEDIDA_W Is Nothing Then
					_UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
				End If
				Return _UNIDADMEDIDA_W
			End Get
		End Property

		Public ReadOnly Property Lote() As AggregateParameter 
			Get
				If _Lote_W Is Nothing Then
					_Lote_W = TearOff.Lote
				End If
				Return _Lote_W
			End Get
		End Property

		Public ReadOnly Property Rollo() As AggregateParameter 
			Get
				If _Rollo_W Is Nothing Then
					_Rollo_W = TearOff.Rollo
				End If
				Return _Rollo_W
			End Get
		End Property

		Public ReadOnly Property Consumo() As AggregateParameter 
			Get
				If _Consumo_W Is Nothing Then
					_Consumo_W = TearOff.Consumo
				End If
				Return _Consumo_W
			End Get
		End Property

		Public ReadOnly Property Consumosubtotal() As AggregateParameter 
			Get
				If _Consumosubtotal_W Is Nothing Then
					_Consumosubtotal_W = TearOff.Consumosubtotal
				End If
				Return _Consumosubtotal_W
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

		Public ReadOnly Property Subtotal() As AggregateParameter 
			Get
				If _Subtotal_W Is Nothing Then
					_Subtotal_W = TearOff.Subtotal
				End If
				Return _Subtotal_W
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

		Public ReadOnly Property Ccostos() As AggregateParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As AggregateParameter 
			Get
				If _ENSAMBLADO_W Is Nothing Then
					_ENSAMBLADO_W = TearOff.ENSAMBLADO
				End If
				Return _ENSAMBLADO_W
			End Get
		End Property

		''' <summary>
		''' There is one slot per column. A slot is filled on first read and cleared by
		''' AggregateClauseReset, or dropped with the clause by FlushData.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Id_W As AggregateParameter = Nothing
		Private _Asignacion_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Cantidad_W As AggregateParameter = Nothing
		Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
		Private _Lote_W As AggregateParameter = Nothing
		Private _Rollo_W As AggregateParameter = Nothing
		Private _Consumo_W As AggregateParameter = Nothing
		Private _Consumosubtotal_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Subtotal_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Ccostos_W As AggregateParameter = Nothing
		Private _ENSAMBLADO_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached parameters and the query's aggregate list together, for the same
		''' reason as WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Id_W = Nothing
		_Asignacion_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Cantidad_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_Lote_W = Nothing
		_Rollo_W = Nothing
		_Consumo_W = Nothing
		_Consumosubtotal_W = Nothing
		_Valor_W = Nothing
		_Subtotal_W = Nothing
		_Anulado_W = Nothing
		_Ccostos_W = Nothing
		_ENSAMBLADO_W = Nothing
			' Aggregates added through TearOff have no field here, so only this call removes them
			' from the query.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		''' <summary>
		''' _tearOff is kept across AggregateClauseReset, because it holds only the link back to
		''' this clause.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter

	End Class
	#End Region	

	''' <summary>
	''' Each call builds a new command with its own 16 SqlParameter objects from CreateParameters,
	''' so no command shares a parameter with another.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' The bracketed name follows the same prefix rule as the load methods.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesconfeccion_detallesInsert]" 
    
		CreateParameters(cmd)
		
		Dim p As SqlParameter
		' CreateParameters must have run first, because the parameter is found by the name "@Id"
		' and a missing name throws. Parameters.Id builds a new object here only to supply that
		' name.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		' Output direction lets the value the procedure assigns to @Id flow back into the row's id
		' column through SourceColumn. Without it, an inserted line keeps whatever Id it had
		' before the save.
		p.Direction = ParameterDirection.Output

	    ' Every parameter except @Id stays input with SourceColumn set, so each added row's
	    ' Current values fill them when the command runs.
	    Return cmd
	    
	End Function
	
	''' <summary>
	''' Sends every column, Id included, as input with the row's Current values. Unlike the insert
	''' command, Id is not an output here.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesconfeccion_detallesUpdate]" 
	    
		' Because update reuses CreateParameters, any column added there is sent by both insert
		' and update.
		CreateParameters(cmd)
		
		Return cmd
		
	End Function
	
	''' <summary>
	''' Unlike insert and update, this command does not call CreateParameters. Its single parameter
	''' is added directly.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesconfeccion_detallesDelete]" 
		
		Dim p As SqlParameter
		' Only Id is sent to pick the row to remove; no other column value is passed.
		p = cmd.Parameters.Add(Parameters.Id)
		' SourceColumn "id" is what lets each row's id be read into @Id when the command runs.
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Shared by the insert and update commands. The parameter names must match the procedures'
	''' own, because SqlClient binds stored-procedure parameters by name, so the order of the Add
	''' calls does not matter. SourceColumn ties each parameter to the DataTable column the adapter
	''' reads for each row, and Current means the edited values are sent.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Add(SqlParameter) returns the object it was given, so p is the instance now inside
		' cmd.Parameters, and setting its SourceColumn changes that command.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		' @Id is added as input like the rest. GetInsertCommand then finds it by the name "@Id"
		' and switches it to output, so renaming it here would break that lookup.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Asignacion)
		p.SourceColumn = ColumnNames.Asignacion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		' SourceColumn must be spelled exactly as in ColumnNames, because the row's column is
		' found by this name for each row saved.
		p = cmd.Parameters.Add(Parameters.Cantidad)
		p.SourceColumn = ColumnNames.Cantidad
		p.SourceVersion = DataRowVersion.Current

		' Both the parameter name and the source column are upper case here, matching
		' ColumnNames.UNIDADMEDIDA.
		p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
		p.SourceColumn = ColumnNames.UNIDADMEDIDA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Lote)
		p.SourceColumn = ColumnNames.Lote
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Rollo)
		p.SourceColumn = ColumnNames.Rollo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Consumo)
		p.SourceColumn = ColumnNames.Consumo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Consumosubtotal)
		p.SourceColumn = ColumnNames.Consumosubtotal
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Subtotal)
		p.SourceColumn = ColumnNames.Subtotal
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ccostos)
		p.SourceColumn = ColumnNames.Ccostos
		p.SourceVersion = DataRowVersion.Current

		' This is the last of the 16 parameters. A new column needs a Parameters property, a
		' ColumnNames constant and a block like this one so that insert and update both send it.
		p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
		p.SourceColumn = ColumnNames.ENSAMBLADO
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
End Class
