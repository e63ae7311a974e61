' Maps the data source named remision2_2000 onto a dOOdads SqlClientEntity: rows are loaded
' through stored procedures, each of the fourteen columns is exposed both as a typed property and
' as a string property, and insert, update and delete commands are built for the base class to
' run. The nested Parameters, ColumnNames, PropertyNames and StringPropertyNames classes hold the
' per-column SQL parameter shapes and name constants that the rest of the class keys off, so a
' column added or renamed has to be changed in each of them. Ad hoc queries are composed through
' the Where and Aggregate properties, whose clause objects register parameters on the entity's
' Query object. FlushData drops both cached clause objects, so the next access to Where or
' Aggregate builds a fresh one.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Being MustInherit, this entity is only used through a derived class, which can override the
''' Overridable loaders and properties.
''' </summary>
Public MustInherit Class _remision2_2000
	Inherits SqlClientEntity

		''' <summary>
		''' QuerySource and MappingName are both set to the same name, so the base class reads from
		''' and maps to one source.
		''' </summary>
		Public Sub New() 
			Me.QuerySource = "remision2_2000"
            Me.MappingName = "remision2_2000"
		End Sub

	''' <summary>
	''' Only defers to the base class, which adds the new row; no column defaults are set here.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Both clause fields are cleared before the base flush, so a later Where or Aggregate access
	''' creates new clause objects instead of reusing ones tied to the old data.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	#Region "LoadAll Methods"
	''' <summary>
	''' Loads every row through the LoadAll stored procedure and returns the base class's Boolean
	''' result.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' No arguments are sent, so the parameter dictionary is left as Nothing.
		Dim parameters As ListDictionary = Nothing
		
    	
    	' The procedure name is prefixed with the base class's SchemaStoredProcedure and wrapped
    	' in square brackets; the same pattern names the other stored procedures below.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_remision2_2000LoadAll]", parameters, CommandType.StoredProcedure)
		
	End Function

	''' <summary>
	''' Loads the row whose id matches the given value through the LoadByPrimaryKey stored
	''' procedure.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The key is a fresh @Id SqlParameter of type Int from the Parameters class, and the value
		' is the Integer passed in.
		parameters.Add(_remision2_2000.Parameters.Id, Id)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_remision2_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#End Region	
	
	#Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter on every read, so a command or dictionary that adds
	''' one never shares that instance with another.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Integer and Decimal parameters pass a size of 0, so only the type is fixed here; the
		''' Char and VarChar ones carry their column width.
		''' </summary>
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' A Char size of 12 describes a fixed-width column of twelve characters.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.Char, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				' VarChar of 40 caps the parameter at forty characters.
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
			End Get
		End Property

		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' No precision or scale is set on this Decimal parameter; only its type is given.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Cantidad As SqlParameter
			Get
				Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Descuento As SqlParameter
			Get
				Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Tarifaiva As SqlParameter
			Get
				Return New SqlParameter("@Tarifaiva", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Ensamblado As SqlParameter
			Get
				Return New SqlParameter("@Ensamblado", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Numeropedido As SqlParameter
			Get
				' This column is declared VarChar, while Numero with the same size of 12 is Char.
				Return New SqlParameter("@Numeropedido", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Ccostos As SqlParameter
			Get
				Return New SqlParameter("@Ccostos", SqlDbType.Char, 20)
			End Get
		End Property

		Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
			Get
				Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
			End Get
		End Property

		Public Shared ReadOnly Property SERIE As SqlParameter
			Get
				Return New SqlParameter("@SERIE", SqlDbType.VarChar, 50)
			End Get
		End Property

	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Holds the database column names; most are lower-case, while UNIDADMEDIDA and SERIE keep
	''' upper-case names.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "id"
		Public Const Numero As String = "numero"
		Public Const Referencia As String = "referencia"
		Public Const Descripcion As String = "descripcion"
		Public Const Valor As String = "valor"
		Public Const Cantidad As String = "cantidad"
		Public Const Descuento As String = "descuento"
		Public Const Tarifaiva As String = "tarifaiva"
		Public Const Ensamblado As String = "ensamblado"
		Public Const Anulado As String = "anulado"
		Public Const Numeropedido As String = "numeropedido"
		Public Const Ccostos As String = "ccostos"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const SERIE As String = "SERIE"

		''' <summary>
		''' Translates a column name to its property name through a lookup table built on the first
		''' call; for example "numero" gives "Numero".
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is built once and kept in the shared field, so later calls only do a
			' lookup.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _remision2_2000.PropertyNames.Id
				ht(Numero) = _remision2_2000.PropertyNames.Numero
				ht(Referencia) = _remision2_2000.PropertyNames.Referencia
				ht(Descripcion) = _remision2_2000.PropertyNames.Descripcion
				ht(Valor) = _remision2_2000.PropertyNames.Valor
				ht(Cantidad) = _remision2_2000.PropertyNames.Cantidad
				ht(Descuento) = _remision2_2000.PropertyNames.Descuento
				ht(Tarifaiva) = _remision2_2000.PropertyNames.Tarifaiva
				ht(Ensamblado) = _remision2_2000.PropertyNames.Ensamblado
				ht(Anulado) = _remision2_2000.PropertyNames.Anulado
				ht(Numeropedido) = _remision2_2000.PropertyNames.Numeropedido
				ht(Ccostos) = _remision2_2000.PropertyNames.Ccostos
				ht(UNIDADMEDIDA) = _remision2_2000.PropertyNames.UNIDADMEDIDA
				ht(SERIE) = _remision2_2000.PropertyNames.SERIE

			End If
			
			' A name that is not a key, including one in the wrong case such as "Numero", finds
			' nothing and the method returns Nothing.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by all callers of ToPropertyName and left as Nothing until the first call fills
		''' it.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Holds the property names of the typed properties, which differ from the column names only in
	''' case.
	''' </summary>
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Valor As String = "Valor"
		Public Const Cantidad As String = "Cantidad"
		Public Const Descuento As String = "Descuento"
		Public Const Tarifaiva As String = "Tarifaiva"
		Public Const Ensamblado As String = "Ensamblado"
		Public Const Anulado As String = "Anulado"
		Public Const Numeropedido As String = "Numeropedido"
		Public Const Ccostos As String = "Ccostos"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const SERIE As String = "SERIE"

		''' <summary>
		''' Performs the reverse of ToPropertyName with its own lazily built table; for example
		''' "Numero" gives "numero".
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _remision2_2000.ColumnNames.Id
				ht(Numero) = _remision2_2000.ColumnNames.Numero
				ht(Referencia) = _remision2_2000.ColumnNames.Referencia
				ht(Descripcion) = _remision2_2000.ColumnNames.Descripcion
				ht(Valor) = _remision2_2000.ColumnNames.Valor
				ht(Cantidad) = _remision2_2000.ColumnNames.Cantidad
				ht(Descuento) = _remision2_2000.ColumnNames.Descuento
				ht(Tarifaiva) = _remision2_2000.ColumnNames.Tarifaiva
				ht(Ensamblado) = _remision2_2000.ColumnNames.Ensamblado
				ht(Anulado) = _remision2_2000.ColumnNames.Anulado
				ht(Numeropedido) = _remision2_2000.ColumnNames.Numeropedido
				ht(Ccostos) = _remision2_2000.ColumnNames.Ccostos
				ht(UNIDADMEDIDA) = _remision2_2000.ColumnNames.UNIDADMEDIDA
				ht(SERIE) = _remision2_2000.ColumnNames.SERIE

			End If
			
			' As with ToPropertyName, an unknown or wrongly cased name yields Nothing.
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the string-typed properties, each the typed property name with an "s_" prefix, such
	''' as "s_Valor".
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Numero As String = "s_Numero"
		Public Const Referencia As String = "s_Referencia"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Valor As String = "s_Valor"
		Public Const Cantidad As String = "s_Cantidad"
		Public Const Descuento As String = "s_Descuento"
		Public Const Tarifaiva As String = "s_Tarifaiva"
		Public Const Ensamblado As String = "s_Ensamblado"
		Public Const Anulado As String = "s_Anulado"
		Public Const Numeropedido As String = "s_Numeropedido"
		Public Const Ccostos As String = "s_Ccostos"
		Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
		Public Const SERIE As String = "s_SERIE"

	End Class
	#End Region		

	#Region "Properties" 
		''' <summary>
		''' Reads and writes go through the base class by column name "id"; the string form of this
		''' value is s_Id.
		''' </summary>
		Public Overridable Property Id As Integer
			Get
				' The column name comes from ColumnNames, so the property and the parameters share
				' one spelling.
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				' Writes the value into the current row's "id" column through the base class.
				MyBase.SetInteger(ColumnNames.Id, Value)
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

		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property Cantidad As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidad)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Cantidad, Value)
			End Set
		End Property

		Public Overridable Property Descuento As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Descuento)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Descuento, Value)
			End Set
		End Property

		Public Overridable Property Tarifaiva As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Tarifaiva)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Tarifaiva, Value)
			End Set
		End Property

		Public Overridable Property Ensamblado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Ensamblado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Ensamblado, Value)
			End Set
		End Property

		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		Public Overridable Property Numeropedido As String
			Get
				Return MyBase.GetString(ColumnNames.Numeropedido)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numeropedido, Value)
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

		Public Overridable Property UNIDADMEDIDA As String
			Get
				Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
			End Set
		End Property

		Public Overridable Property SERIE As String
			Get
				Return MyBase.GetString(ColumnNames.SERIE)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.SERIE, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' Gives the id as text, with an empty string standing for a database null in both
		''' directions.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				' The null check comes first so that a null column yields "" rather than going
				' through the base conversion.
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' In Visual Basic string comparison Nothing equals String.Empty, so both "" and
				' Nothing set the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' The base class converts the text and returns the value, which is then
					' assigned through the Overridable Id property, so an override of Id also sees
					' this write.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same empty-as-null pattern as s_Id, for the Numero column.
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' Here the conversion is string to string, and the result is stored through
					' the Numero property.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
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

		''' <summary>
		''' Valor as text; a null column reads as "" and "" writes a null.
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
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					' The text is converted to a Decimal by the base class before it is stored
					' through Valor.
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cantidad)
				Else
					Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Descuento As String
			Get
				If Me.IsColumnNull(ColumnNames.Descuento) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Descuento)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Descuento)
				Else
					Me.Descuento = MyBase.SetDecimalAsString(ColumnNames.Descuento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Tarifaiva As String
			Get
				If Me.IsColumnNull(ColumnNames.Tarifaiva) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Tarifaiva)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Tarifaiva)
				Else
					Me.Tarifaiva = MyBase.SetDecimalAsString(ColumnNames.Tarifaiva, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same pattern for an Integer column: null reads as "", "" or Nothing writes a null, and
		''' other text is converted by the base class.
		''' </summary>
		Public Overridable Property s_Ensamblado As String
			Get
				If Me.IsColumnNull(ColumnNames.Ensamblado) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Ensamblado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Ensamblado)
				Else
					Me.Ensamblado = MyBase.SetIntegerAsString(ColumnNames.Ensamblado, Value)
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
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Numeropedido As String
			Get
				If Me.IsColumnNull(ColumnNames.Numeropedido) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numeropedido)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numeropedido)
				Else
					Me.Numeropedido = MyBase.SetStringAsString(ColumnNames.Numeropedido, Value)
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
					Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Last of the string properties; every one of them shares this read and write pattern,
		''' differing only in the base conversion method used.
		''' </summary>
		Public Overridable Property s_SERIE As String
			Get
				If Me.IsColumnNull(ColumnNames.SERIE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.SERIE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.SERIE)
				Else
					Me.SERIE = MyBase.SetStringAsString(ColumnNames.SERIE, Value)
				End If
			End Set
		End Property


	#End Region  	
	
	#Region "Where Clause"
    ''' <summary>
    ''' Creates the entity's WhereClause on first access and returns the same instance until
    ''' FlushData clears it.
    ''' </summary>
    Public ReadOnly Property Where As WhereClause
        Get
            ' Lazy creation means an entity that never filters never allocates a clause object.
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
	
            Return _whereClause
        End Get
    End Property
	
	''' <summary>
	''' Cleared by FlushData; otherwise kept for the life of the entity.
	''' </summary>
	Private _whereClause As WhereClause = Nothing	
	#End Region	

	#Region "Aggregate Clause"
    ''' <summary>
    ''' Creates the entity's AggregateClause on first access and returns that same instance until
    ''' FlushData clears it.
    ''' </summary>
    Public ReadOnly Property Aggregate As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
	
            Return _aggregateClause
        End Get
    End Property
	
	''' <summary>
	''' Cleared by FlushData along with _whereClause.
	''' </summary>
	Private _aggregateClause As AggregateClause = Nothing	
	#End Region	
	
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        ' The command runs a stored procedure rather than SQL text, so the procedure defines the
        ' actual insert.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_remision2_2000Insert]" 
    
        ' CreateParameters must run before the @Id lookup below, since that lookup expects the
        ' parameter to be in the collection already.
        CreateParameters(cmd)

        ' The parameter is found by the name taken from Parameters.Id, "@Id", so this works
        ' whatever the order in CreateParameters.
        Dim p As SqlParameter = cmd.Parameters(Parameters.Id.ParameterName)
		' As an output, @Id carries the value the procedure sets back out of the call, and its
		' SourceColumn of "id" ties that value to the row's column.
		p.Direction = ParameterDirection.Output
        
        Return cmd
   
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_remision2_2000Update]"     

        ' Every column, the id included, is sent from the row's current values.
        CreateParameters(cmd)

        Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_remision2_2000Delete]"

		Dim p As SqlParameter
		' The new SqlParameter from Parameters.Id is the one that Add puts in the collection and
		' returns, so the settings below apply to it.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		' The id is read from the row's Current version, as in CreateParameters.
		p.SourceVersion = DataRowVersion.Current

	
        Return cmd
    
	End Function
	
	''' <summary>
	''' Adds one parameter per column, each bound by SourceColumn to its column and reading the
	''' row's Current version, so the base class can fill values row by row.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Each step takes a new parameter from the Parameters class, adds it, then sets its column
		' binding on the returned instance.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		' Current means the values as edited, not the ones first loaded.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cantidad)
		p.SourceColumn = ColumnNames.Cantidad
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descuento)
		p.SourceColumn = ColumnNames.Descuento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tarifaiva)
		p.SourceColumn = ColumnNames.Tarifaiva
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ensamblado)
		p.SourceColumn = ColumnNames.Ensamblado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numeropedido)
		p.SourceColumn = ColumnNames.Numeropedido
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ccostos)
		p.SourceColumn = ColumnNames.Ccostos
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
		p.SourceColumn = ColumnNames.UNIDADMEDIDA
		p.SourceVersion = DataRowVersion.Current

		' SERIE is the fourteenth and last parameter; a new column would need a block here as well
		' as entries in the name classes.
		p = cmd.Parameters.Add(Parameters.SERIE)
		p.SourceColumn = ColumnNames.SERIE
		p.SourceVersion = DataRowVersion.Current


	End Sub
	
	''' <summary>
	''' Builds filter conditions for the entity; each condition is a WhereParameter added to the
	''' entity's Query object.
	''' </summary>
	Public Class WhereClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Returns one TearOffWhereParameter per clause, created on first use.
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
		''' Each property here creates a new WhereParameter and registers it every time it is read,
		''' so reading Valor twice adds two conditions on that column, for example a range.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					' The new condition is built from the column name, a fresh SqlParameter of the
					' column's type and an Equal operand.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					' The nested class reaches the clause's private _entity field, so the
					' condition is registered on that entity's Query before being returned.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Descuento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tarifaiva() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ensamblado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ensamblado, Parameters.Ensamblado, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Numeropedido() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numeropedido, Parameters.Numeropedido, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SERIE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SERIE, Parameters.SERIE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' The clause that created this tear-off, and through it the entity whose Query
			''' receives the conditions.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' Unlike the tear-off, this caches the first WhereParameter, so reading Where.Id again
		''' returns the same object and adds no second condition.
		''' </summary>
		Public ReadOnly Property Id() As WhereParameter 
			Get
				' Only the first read goes through TearOff and registers a condition; the cached
				' object is returned until WhereClauseReset clears it.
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

		Public ReadOnly Property Valor() As WhereParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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

		Public ReadOnly Property Descuento() As WhereParameter 
			Get
				If _Descuento_W Is Nothing Then
					_Descuento_W = TearOff.Descuento
				End If
				Return _Descuento_W
			End Get
		End Property

		Public ReadOnly Property Tarifaiva() As WhereParameter 
			Get
				If _Tarifaiva_W Is Nothing Then
					_Tarifaiva_W = TearOff.Tarifaiva
				End If
				Return _Tarifaiva_W
			End Get
		End Property

		Public ReadOnly Property Ensamblado() As WhereParameter 
			Get
				If _Ensamblado_W Is Nothing Then
					_Ensamblado_W = TearOff.Ensamblado
				End If
				Return _Ensamblado_W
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

		Public ReadOnly Property Numeropedido() As WhereParameter 
			Get
				If _Numeropedido_W Is Nothing Then
					_Numeropedido_W = TearOff.Numeropedido
				End If
				Return _Numeropedido_W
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

		Public ReadOnly Property UNIDADMEDIDA() As WhereParameter 
			Get
				If _UNIDADMEDIDA_W Is Nothing Then
					_UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
				End If
				Return _UNIDADMEDIDA_W
			End Get
		End Property

		Public ReadOnly Property SERIE() As WhereParameter 
			Get
				If _SERIE_W Is Nothing Then
					_SERIE_W = TearOff.SERIE
				End If
				Return _SERIE_W
			End Get
		End Property


		''' <summary>
		''' One cache field per column, each Nothing until the matching property is first read.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Numero_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Cantidad_W As WhereParameter = Nothing
		Private _Descuento_W As WhereParameter = Nothing
		Private _Tarifaiva_W As WhereParameter = Nothing
		Private _Ensamblado_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Numeropedido_W As WhereParameter = Nothing
		Private _Ccostos_W As WhereParameter = Nothing
		Private _UNIDADMEDIDA_W As WhereParameter = Nothing
		Private _SERIE_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached condition and then flushes the entity's where parameters, so the
		''' next property read registers a new condition.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Cantidad_W = Nothing
		_Descuento_W = Nothing
		_Tarifaiva_W = Nothing
		_Ensamblado_W = Nothing
		_Anulado_W = Nothing
		_Numeropedido_W = Nothing
		_Ccostos_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_SERIE_W = Nothing
				' Clearing only the fields would leave the old conditions in the Query; this call
				' removes them there as well.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Passed in by the constructor and used by the tear-off to reach the Query object.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
	End Class	
	
	''' <summary>
	''' Builds aggregate selections for the entity; each one is an AggregateParameter added to the
	''' entity's Query object, mirroring WhereClause.
	''' </summary>
	Public Class AggregateClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Returns one TearOffAggregateParameter per clause, created on first use.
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
		''' Every read of a property here creates and registers a new AggregateParameter, so the
		''' same column can be aggregated more than once.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		Public ReadOnly Property Id() As AggregateParameter
			Get
				' No operand is passed, unlike the where parameters; the aggregate is built from
				' the column name and a fresh SqlParameter only.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
				' Registers the parameter on the owning entity's Query before returning it to the
				' caller.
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

		Public ReadOnly Property Valor() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Cantidad() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad, Parameters.Cantidad)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Descuento() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descuento, Parameters.Descuento)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Tarifaiva() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Ensamblado() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ensamblado, Parameters.Ensamblado)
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

		Public ReadOnly Property Numeropedido() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numeropedido, Parameters.Numeropedido)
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

		Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property SERIE() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SERIE, Parameters.SERIE)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			''' <summary>
			''' The aggregate clause that created this tear-off.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Caches the first AggregateParameter for the column, so repeated reads of Aggregate.Id
		''' register it only once.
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

		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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

		Public ReadOnly Property Descuento() As AggregateParameter 
			Get
				If _Descuento_W Is Nothing Then
					_Descuento_W = TearOff.Descuento
				End If
				Return _Descuento_W
			End Get
		End Property

		Public ReadOnly Property Tarifaiva() As AggregateParameter 
			Get
				If _Tarifaiva_W Is Nothing Then
					_Tarifaiva_W = TearOff.Tarifaiva
				End If
				Return _Tarifaiva_W
			End Get
		End Property

		Public ReadOnly Property Ensamblado() As AggregateParameter 
			Get
				If _Ensamblado_W Is Nothing Then
					_Ensamblado_W = TearOff.Ensamblado
				End If
				Return _Ensamblado_W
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

		Public ReadOnly Property Numeropedido() As AggregateParameter 
			Get
				If _Numeropedido_W Is Nothing Then
					_Numeropedido_W = TearOff.Numeropedido
				End If
				Return _Numeropedido_W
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

		Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter 
			Get
				If _UNIDADMEDIDA_W Is Nothing Then
					_UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
				End If
				Return _UNIDADMEDIDA_W
			End Get
		End Property

		Public ReadOnly Property SERIE() As AggregateParameter 
			Get
				If _SERIE_W Is Nothing Then
					_SERIE_W = TearOff.SERIE
				End If
				Return _SERIE_W
			End Get
		End Property


		''' <summary>
		''' One cache field per column, Nothing until first read and again after
		''' AggregateClauseReset.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Numero_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Cantidad_W As AggregateParameter = Nothing
		Private _Descuento_W As AggregateParameter = Nothing
		Private _Tarifaiva_W As AggregateParameter = Nothing
		Private _Ensamblado_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Numeropedido_W As AggregateParameter = Nothing
		Private _Ccostos_W As AggregateParameter = Nothing
		Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
		Private _SERIE_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears every cached aggregate parameter and then flushes the aggregate parameters held
		''' by the entity's Query.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Cantidad_W = Nothing
		_Descuento_W = Nothing
		_Tarifaiva_W = Nothing
		_Ensamblado_W = Nothing
		_Anulado_W = Nothing
		_Numeropedido_W = Nothing
		_Ccostos_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_SERIE_W = Nothing
				' Without this call the Query would keep aggregates that the cleared fields no
				' longer refer to.
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Passed in by the constructor; the tear-off goes through it to reach the Query.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
	End Class	
	
End Class
