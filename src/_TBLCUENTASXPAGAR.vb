' Maps one row of the TBLCUENTASXPAGAR table onto typed properties and builds the stored-procedure
' commands that load, insert, update and delete those rows. Loading goes through LoadAll or
' LoadByPrimaryKey, which pass a ListDictionary of SqlParameters keyed on the composite key
' (Numero, Mes, Nit) to the base LoadFromSql. Writing goes through the three Get*Command
' overrides, which bind parameters to row columns by name so the base entity can fill them from
' each row. The nested ColumnNames, PropertyNames and Parameters classes are the shared vocabulary
' that every other member uses. Ad hoc filtering and aggregation go through the lazily created
' Where and Aggregate objects, which register parameters on the entity's Query and are discarded
' by FlushData.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' MustInherit, so callers work with a concrete subclass; every column name, parameter and
''' procedure name for the table is fixed here, and a subclass only adds behaviour on top.
''' </summary>
Public MustInherit Class _TBLCUENTASXPAGAR
    Inherits SqlClientEntity

    ''' <summary>
    ''' Sets both the query source and the mapping name to the same table name, so reads and writes
    ''' address one table; renaming the table means changing both strings and the procedure names
    ''' below.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "TBLCUENTASXPAGAR"
        Me.MappingName = "TBLCUENTASXPAGAR"
    End Sub

	''' <summary>
	''' Adds nothing to the base behaviour; the override exists only as an Overridable point where a
	''' subclass can set defaults for a new row.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
	 
	''' <summary>
	''' Clears the cached Where and Aggregate objects before the base flush, so the next access to
	''' either property builds a fresh clause tied to the reset entity instead of one that holds
	''' parameter objects from the earlier query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Loads every row through the LoadAll stored procedure and returns whatever Boolean the base
	''' LoadFromSql reports; no filter is applied here, so any Where conditions set up earlier are
	''' not used by this call.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' Left as Nothing because the LoadAll procedure takes no arguments; the base method
		' receives no parameter dictionary at all rather than an empty one.
		Dim parameters As ListDictionary = Nothing
		
    	
		' The schema prefix and the procedure name are concatenated inside one pair of square
		' brackets, so whatever SchemaStoredProcedure holds becomes part of the bracketed
		' identifier.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCUENTASXPAGARLoadAll]", parameters)
		
	End Function

	''' <summary>
	''' Looks up a single row by the three-part key Numero, Mes and Nit; all three must be given
	''' because the procedure receives exactly these three parameters and no others.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String, ByVal Mes As String, ByVal Nit As String) As Boolean

		' Each entry pairs a freshly built SqlParameter (name, type and size from the Parameters
		' class) with its value, so the char sizes 12, 6 and 20 apply to Numero, Mes and Nit
		' respectively.
		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_TBLCUENTASXPAGAR.Parameters.Numero, Numero)
		parameters.Add(_TBLCUENTASXPAGAR.Parameters.Mes, Mes)
		parameters.Add(_TBLCUENTASXPAGAR.Parameters.Nit, Nit)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCUENTASXPAGARLoadByPrimaryKey]", parameters)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property getter here returns a new SqlParameter on each access rather than a shared
	''' instance; this matters because an SqlParameter can belong to only one
	''' SqlParameterCollection, and the same definition is added to the load dictionary, to several
	''' commands and to Where and Aggregate parameters.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Fixed-length char of 12, matching Documento; as a SQL Server char column, a
				' shorter value is stored padded with spaces up to 12 characters.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Documento As SqlParameter
			Get
				' Same type and size as Numero but not part of the key, so it appears in insert
				' and update parameters and never in the delete or LoadByPrimaryKey parameters.
				Return New SqlParameter("@Documento", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				' Char of 6, the shortest key part; as the middle element of the key it is added
				' second in both LoadByPrimaryKey and GetDeleteCommand.
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' Int with size 0: for fixed-width numeric types the size argument carries no
				' length, so 0 is passed for every Int, Decimal and DateTime parameter in this
				' class.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				' Char of 20, the widest key part; it is the third and last key parameter in every
				' place the key is sent.
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Zona As SqlParameter
			Get
				' Char of 3, the narrowest text parameter in the class.
				Return New SqlParameter("@Zona", SqlDbType.Char, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				' DateTime with size 0; the same pattern is used for Vencimiento and
				' FECHACREACION.
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Vencimiento As SqlParameter
			Get
				Return New SqlParameter("@Vencimiento", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Decimal with size 0 and no precision or scale set here; the same definition is
				' repeated for Saldo_ini_mes, Debitos, Creditos and TasaCambio.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Saldo_ini_mes As SqlParameter
			Get
				Return New SqlParameter("@Saldo_ini_mes", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Debitos As SqlParameter
			Get
				Return New SqlParameter("@Debitos", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Creditos As SqlParameter
			Get
				Return New SqlParameter("@Creditos", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Gasto As SqlParameter
			Get
				Return New SqlParameter("@Gasto", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Saldo_inicial As SqlParameter
			Get
				' Declared as Int, so the matching property Saldo_inicial is read and written as
				' Integer, unlike the Decimal Saldo_ini_mes.
				Return New SqlParameter("@Saldo_inicial", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cuentacontable As SqlParameter
			Get
				' The only VarChar among the text parameters; all the others are fixed-length
				' Char.
				Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property TasaCambio As SqlParameter
			Get
				Return New SqlParameter("@TasaCambio", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				' Upper-case name kept as is; the parameter name, column name and property name
				' all use this same spelling.
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names used as keys into the row data; every typed property, string property,
	''' Where and Aggregate parameter and command binding refers to a column through these
	''' constants.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Documento As String = "documento"
		Public Const Mes As String = "mes"
		Public Const Anulado As String = "anulado"
		Public Const Nit As String = "nit"
		Public Const Zona As String = "zona"
		Public Const Fecha As String = "fecha"
		Public Const Vencimiento As String = "vencimiento"
		Public Const Valor As String = "valor"
		Public Const Saldo_ini_mes As String = "saldo_ini_mes"
		Public Const Debitos As String = "debitos"
		Public Const Creditos As String = "creditos"
		Public Const Gasto As String = "gasto"
		Public Const Saldo_inicial As String = "saldo_inicial"
		Public Const Cuentacontable As String = "cuentacontable"
		''' <summary>
		''' Unlike the lower-case names above, TasaCambio and FECHACREACION keep their mixed or
		''' upper case, so code that builds column names by lower-casing a property name would miss
		''' these two.
		''' </summary>
		Public Const TasaCambio As String = "TasaCambio"
		Public Const FECHACREACION As String = "FECHACREACION"

		''' <summary>
		''' Translates a column name to the matching property name through a Hashtable built on
		''' first use; for example ToPropertyName("saldo_ini_mes") returns "Saldo_ini_mes".
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled only once per process; later calls skip straight to the lookup.
			If ht Is Nothing Then

				ht = new Hashtable
				
					ht(Numero) = _TBLCUENTASXPAGAR.PropertyNames.Numero
					ht(Documento) = _TBLCUENTASXPAGAR.PropertyNames.Documento
					ht(Mes) = _TBLCUENTASXPAGAR.PropertyNames.Mes
					ht(Anulado) = _TBLCUENTASXPAGAR.PropertyNames.Anulado
					ht(Nit) = _TBLCUENTASXPAGAR.PropertyNames.Nit
					ht(Zona) = _TBLCUENTASXPAGAR.PropertyNames.Zona
					ht(Fecha) = _TBLCUENTASXPAGAR.PropertyNames.Fecha
					ht(Vencimiento) = _TBLCUENTASXPAGAR.PropertyNames.Vencimiento
					ht(Valor) = _TBLCUENTASXPAGAR.PropertyNames.Valor
					ht(Saldo_ini_mes) = _TBLCUENTASXPAGAR.PropertyNames.Saldo_ini_mes
					ht(Debitos) = _TBLCUENTASXPAGAR.PropertyNames.Debitos
					ht(Creditos) = _TBLCUENTASXPAGAR.PropertyNames.Creditos
					ht(Gasto) = _TBLCUENTASXPAGAR.PropertyNames.Gasto
					ht(Saldo_inicial) = _TBLCUENTASXPAGAR.PropertyNames.Saldo_inicial
					ht(Cuentacontable) = _TBLCUENTASXPAGAR.PropertyNames.Cuentacontable
					ht(TasaCambio) = _TBLCUENTASXPAGAR.PropertyNames.TasaCambio
					ht(FECHACREACION) = _TBLCUENTASXPAGAR.PropertyNames.FECHACREACION

			End If
			
			' A Hashtable with default settings compares keys case-sensitively and yields Nothing
			' for a missing key, so ToPropertyName("Saldo_ini_mes") returns Nothing, as does any
			' name not listed above.
			Return CType(ht(columnName), String)

		End Function

		''' <summary>
		''' Shared, so one lookup table serves all instances; it is separate from the field of the
		''' same name in PropertyNames.
		''' </summary>
		shared Private ht As Hashtable = nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Names of the typed properties; these are the reverse side of ColumnNames, and the two lookup
	''' tables map between the two sets one to one.
	''' </summary>
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Documento As String = "Documento"
		Public Const Mes As String = "Mes"
		Public Const Anulado As String = "Anulado"
		Public Const Nit As String = "Nit"
		Public Const Zona As String = "Zona"
		Public Const Fecha As String = "Fecha"
		Public Const Vencimiento As String = "Vencimiento"
		Public Const Valor As String = "Valor"
		Public Const Saldo_ini_mes As String = "Saldo_ini_mes"
		Public Const Debitos As String = "Debitos"
		Public Const Creditos As String = "Creditos"
		Public Const Gasto As String = "Gasto"
		Public Const Saldo_inicial As String = "Saldo_inicial"
		Public Const Cuentacontable As String = "Cuentacontable"
		Public Const TasaCambio As String = "TasaCambio"
		Public Const FECHACREACION As String = "FECHACREACION"

		''' <summary>
		''' Reverse of ToPropertyName, built the same lazy way; ToColumnName("Saldo_ini_mes")
		''' returns "saldo_ini_mes", while ToColumnName("TasaCambio") returns "TasaCambio" unchanged
		''' because the column keeps the same case.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
				
				ht = new Hashtable
				
					ht(Numero) = _TBLCUENTASXPAGAR.ColumnNames.Numero
					ht(Documento) = _TBLCUENTASXPAGAR.ColumnNames.Documento
					ht(Mes) = _TBLCUENTASXPAGAR.ColumnNames.Mes
					ht(Anulado) = _TBLCUENTASXPAGAR.ColumnNames.Anulado
					ht(Nit) = _TBLCUENTASXPAGAR.ColumnNames.Nit
					ht(Zona) = _TBLCUENTASXPAGAR.ColumnNames.Zona
					ht(Fecha) = _TBLCUENTASXPAGAR.ColumnNames.Fecha
					ht(Vencimiento) = _TBLCUENTASXPAGAR.ColumnNames.Vencimiento
					ht(Valor) = _TBLCUENTASXPAGAR.ColumnNames.Valor
					ht(Saldo_ini_mes) = _TBLCUENTASXPAGAR.ColumnNames.Saldo_ini_mes
					ht(Debitos) = _TBLCUENTASXPAGAR.ColumnNames.Debitos
					ht(Creditos) = _TBLCUENTASXPAGAR.ColumnNames.Creditos
					ht(Gasto) = _TBLCUENTASXPAGAR.ColumnNames.Gasto
					ht(Saldo_inicial) = _TBLCUENTASXPAGAR.ColumnNames.Saldo_inicial
					ht(Cuentacontable) = _TBLCUENTASXPAGAR.ColumnNames.Cuentacontable
					ht(TasaCambio) = _TBLCUENTASXPAGAR.ColumnNames.TasaCambio
					ht(FECHACREACION) = _TBLCUENTASXPAGAR.ColumnNames.FECHACREACION

			End If
			
			' Unknown or differently cased property names return Nothing rather than raising an
			' error, so callers must check the result.
			Return CType(ht(propertyName), String)

		End Function

		''' <summary>
		''' Filled by the first ToColumnName call and then shared by every later call.
		''' </summary>
		Shared Private ht As Hashtable = nothing
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, each the typed property name with the prefix s_; there is
	''' no lookup function here, only the constants.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Documento As String = "s_Documento"
		Public Const Mes As String = "s_Mes"
		Public Const Anulado As String = "s_Anulado"
		Public Const Nit As String = "s_Nit"
		Public Const Zona As String = "s_Zona"
		Public Const Fecha As String = "s_Fecha"
		Public Const Vencimiento As String = "s_Vencimiento"
		Public Const Valor As String = "s_Valor"
		Public Const Saldo_ini_mes As String = "s_Saldo_ini_mes"
		Public Const Debitos As String = "s_Debitos"
		Public Const Creditos As String = "s_Creditos"
		Public Const Gasto As String = "s_Gasto"
		Public Const Saldo_inicial As String = "s_Saldo_inicial"
		Public Const Cuentacontable As String = "s_Cuentacontable"
		Public Const TasaCambio As String = "s_TasaCambio"
		Public Const FECHACREACION As String = "s_FECHACREACION"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessors that read and write the current row's column through the base GetX/SetX
		''' helpers, addressed by the ColumnNames constant; they are Overridable, and the string
		''' properties below write through them.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable Property Documento As String
			Get
				Return MyBase.GetString(ColumnNames.Documento)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Documento, Value)
			End Set
		End Property

		Public Overridable Property Mes As String
			Get
				Return MyBase.GetString(ColumnNames.Mes)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Mes, Value)
			End Set
		End Property

		''' <summary>
		''' Stored as Integer; the string form s_Anulado converts to and from text around this
		''' property.
		''' </summary>
		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		Public Overridable Property Nit As String
			Get
				Return MyBase.GetString(ColumnNames.Nit)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Nit, Value)
			End Set
		End Property

		Public Overridable Property Zona As String
			Get
				Return MyBase.GetString(ColumnNames.Zona)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Zona, Value)
			End Set
		End Property

		''' <summary>
		''' Read and written as DateTime; a null column is handled by the s_Fecha string property,
		''' which returns an empty string instead.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Vencimiento As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Vencimiento)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Vencimiento, Value)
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

		Public Overridable Property Saldo_ini_mes As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Saldo_ini_mes)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Saldo_ini_mes, Value)
			End Set
		End Property

		Public Overridable Property Debitos As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Debitos)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Debitos, Value)
			End Set
		End Property

		Public Overridable Property Creditos As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Creditos)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Creditos, Value)
			End Set
		End Property

		Public Overridable Property Gasto As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Gasto)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Gasto, Value)
			End Set
		End Property

		''' <summary>
		''' Integer even though Saldo_ini_mes is Decimal, matching the Int type of its SqlParameter.
		''' </summary>
		Public Overridable Property Saldo_inicial As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Saldo_inicial)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Saldo_inicial, Value)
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

		Public Overridable Property TasaCambio As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.TasaCambio)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.TasaCambio, Value)
			End Set
		End Property

		Public Overridable Property FECHACREACION As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String view of the column: a null column reads as an empty string, and an empty string
		''' written here stores a null, so text-based callers can round-trip nulls without handling
		''' DBNull; the same shape is repeated for every column below.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				' The null check comes first, so the base string conversion is only reached for a
				' column that holds a value.
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				' VB string equality treats Nothing as equal to an empty string, so assigning
				' either Nothing or an empty string sets the column to null.
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' The base helper turns the text into the column's type, and the result is
					' assigned through the typed property rather than stored directly, so any
					' override of Numero also sees writes made through s_Numero.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Documento As String
			Get
				If Me.IsColumnNull(ColumnNames.Documento) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Documento)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Documento)
				Else
					Me.Documento = MyBase.SetStringAsString(ColumnNames.Documento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Mes As String
			Get
				If Me.IsColumnNull(ColumnNames.Mes) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Mes)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer column behind a string: "" becomes null, and any other text goes through the
		''' base integer conversion before it is assigned to Anulado.
		''' </summary>
		Public Overridable Property s_Anulado As String
			Get
				If Me.IsColumnNull(ColumnNames.Anulado) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Anulado)
				Else
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Nit As String
			Get
				If Me.IsColumnNull(ColumnNames.Nit) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Nit)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Nit)
				Else
					Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Zona As String
			Get
				If Me.IsColumnNull(ColumnNames.Zona) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Zona)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Zona)
				Else
					Me.Zona = MyBase.SetStringAsString(ColumnNames.Zona, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Date text is converted by the base date helper and assigned through Fecha; an empty
		''' string nulls the column instead of producing a default date.
		''' </summary>
		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Vencimiento As String
			Get
				If Me.IsColumnNull(ColumnNames.Vencimiento) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Vencimiento)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Vencimiento)
				Else
					Me.Vencimiento = MyBase.SetDateTimeAsString(ColumnNames.Vencimiento, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text is converted by the base decimal helper and assigned through Valor; reading
		''' a null Valor gives an empty string, not zero.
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
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Saldo_ini_mes As String
			Get
				If Me.IsColumnNull(ColumnNames.Saldo_ini_mes) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Saldo_ini_mes)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Saldo_ini_mes)
				Else
					Me.Saldo_ini_mes = MyBase.SetDecimalAsString(ColumnNames.Saldo_ini_mes, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Debitos As String
			Get
				If Me.IsColumnNull(ColumnNames.Debitos) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Debitos)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Debitos)
				Else
					Me.Debitos = MyBase.SetDecimalAsString(ColumnNames.Debitos, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Creditos As String
			Get
				If Me.IsColumnNull(ColumnNames.Creditos) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Creditos)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Creditos)
				Else
					Me.Creditos = MyBase.SetDecimalAsString(ColumnNames.Creditos, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Gasto As String
			Get
				If Me.IsColumnNull(ColumnNames.Gasto) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Gasto)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Gasto)
				Else
					Me.Gasto = MyBase.SetIntegerAsString(ColumnNames.Gasto, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Saldo_inicial As String
			Get
				If Me.IsColumnNull(ColumnNames.Saldo_inicial) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Saldo_inicial)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Saldo_inicial)
				Else
					Me.Saldo_inicial = MyBase.SetIntegerAsString(ColumnNames.Saldo_inicial, Value)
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
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Cuentacontable)
				Else
					Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TasaCambio As String
			Get
				If Me.IsColumnNull(ColumnNames.TasaCambio) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.TasaCambio)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.TasaCambio)
				Else
					Me.TasaCambio = MyBase.SetDecimalAsString(ColumnNames.TasaCambio, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Last of the string properties; it follows the same null-to-empty and empty-to-null rule
		''' as all the others.
		''' </summary>
		Public Overridable Property s_FECHACREACION As String
			Get
				If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.FECHACREACION)
				Else
					Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Created on first access and then reused, so successive calls such as Where.Nit and Where.Mes
    ''' all add conditions to the same clause; FlushData sets it back to Nothing.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
	
            Return _whereClause
        End Get
    End Property
	
    ''' <summary>
    ''' Backing field for Where; Nothing until the first access.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
	#Region "WhereClause"
	''' <summary>
	''' Holds one cached WhereParameter per column and the entity whose Query collects them; it is
	''' created with the owning entity and only talks to that entity's Query.
	''' </summary>
	Public Class WhereClause
	#Region "TearOff's"
		#Region "WhereParameter TearOff's"
		''' <summary>
		''' Each property read here creates a new WhereParameter and registers it on the entity's
		''' Query, so reading the same property twice adds two separate conditions on that column.
		''' </summary>
		Public Class TearOffWhereParameter

			#Region "Constructors"
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub	
			#End Region

		
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' The condition pairs the column name with a fresh SqlParameter from the
					' Parameters class, giving it that column's SQL type and size.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
					' Registration happens inside the getter itself, so merely reading
					' TearOff.Numero changes the query even if the returned object is never used.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Documento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Documento, Parameters.Documento)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Mes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes)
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
		
			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Zona() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Zona, Parameters.Zona)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Vencimiento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Vencimiento, Parameters.Vencimiento)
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
		
			Public ReadOnly Property Saldo_ini_mes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Saldo_ini_mes, Parameters.Saldo_ini_mes)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Debitos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Debitos, Parameters.Debitos)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Creditos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Creditos, Parameters.Creditos)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Gasto() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Gasto, Parameters.Gasto)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Saldo_inicial() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Saldo_inicial, Parameters.Saldo_inicial)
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
		
			Public ReadOnly Property TasaCambio() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TasaCambio, Parameters.TasaCambio)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property
		

			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' Returns the same WhereParameter on every read by caching the first one taken from
		''' TearOff, so Where.Numero can be read repeatedly to set an operator and a value while
		''' registering only one condition; use TearOff directly to filter the same column twice.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				' The cache is filled only when empty; WhereClauseReset empties it again.
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Documento() As WhereParameter 
			Get
				If _Documento_W Is Nothing Then
					_Documento_W = TearOff.Documento
				End If
				Return _Documento_W
			End Get
		End Property

		Public ReadOnly Property Mes() As WhereParameter 
			Get
				If _Mes_W Is Nothing Then
					_Mes_W = TearOff.Mes
				End If
				Return _Mes_W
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

		Public ReadOnly Property Nit() As WhereParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
			End Get
		End Property

		Public ReadOnly Property Zona() As WhereParameter 
			Get
				If _Zona_W Is Nothing Then
					_Zona_W = TearOff.Zona
				End If
				Return _Zona_W
			End Get
		End Property

		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Vencimiento() As WhereParameter 
			Get
				If _Vencimiento_W Is Nothing Then
					_Vencimiento_W = TearOff.Vencimiento
				End If
				Return _Vencimiento_W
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

		Public ReadOnly Property Saldo_ini_mes() As WhereParameter 
			Get
				If _Saldo_ini_mes_W Is Nothing Then
					_Saldo_ini_mes_W = TearOff.Saldo_ini_mes
				End If
				Return _Saldo_ini_mes_W
			End Get
		End Property

		Public ReadOnly Property Debitos() As WhereParameter 
			Get
				If _Debitos_W Is Nothing Then
					_Debitos_W = TearOff.Debitos
				End If
				Return _Debitos_W
			End Get
		End Property

		Public ReadOnly Property Creditos() As WhereParameter 
			Get
				If _Creditos_W Is Nothing Then
					_Creditos_W = TearOff.Creditos
				End If
				Return _Creditos_W
			End Get
		End Property

		Public ReadOnly Property Gasto() As WhereParameter 
			Get
				If _Gasto_W Is Nothing Then
					_Gasto_W = TearOff.Gasto
				End If
				Return _Gasto_W
			End Get
		End Property

		Public ReadOnly Property Saldo_inicial() As WhereParameter 
			Get
				If _Saldo_inicial_W Is Nothing Then
					_Saldo_inicial_W = TearOff.Saldo_inicial
				End If
				Return _Saldo_inicial_W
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

		Public ReadOnly Property TasaCambio() As WhereParameter 
			Get
				If _TasaCambio_W Is Nothing Then
					_TasaCambio_W = TearOff.TasaCambio
				End If
				Return _TasaCambio_W
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() As WhereParameter 
			Get
				If _FECHACREACION_W Is Nothing Then
					_FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return _FECHACREACION_W
			End Get
		End Property

		''' <summary>
		''' One cached parameter per column, each filled by the property of the same column on first
		''' read.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Documento_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Zona_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Vencimiento_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Saldo_ini_mes_W As WhereParameter = Nothing
		Private _Debitos_W As WhereParameter = Nothing
		Private _Creditos_W As WhereParameter = Nothing
		Private _Gasto_W As WhereParameter = Nothing
		Private _Saldo_inicial_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _TasaCambio_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing

		''' <summary>
		''' Empties every cached parameter and then flushes the where parameters from the entity's
		''' Query, so the cache and the query are cleared together and the next property read
		''' registers a new condition.
		''' </summary>
		Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Documento_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Nit_W = Nothing
		_Zona_W = Nothing
		_Fecha_W = Nothing
		_Vencimiento_W = Nothing
		_Valor_W = Nothing
		_Saldo_ini_mes_W = Nothing
		_Debitos_W = Nothing
		_Creditos_W = Nothing
		_Gasto_W = Nothing
		_Saldo_inicial_W = Nothing
		_Cuentacontable_W = Nothing
		_TasaCambio_W = Nothing
		_FECHACREACION_W = Nothing
			' Clearing only the cache without this flush would leave the old conditions on the
			' query while new reads added duplicates.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives the parameters; the nested tear-off class reaches it
		''' through its own reference to this clause.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		Private _tearOff As TearOffWhereParameter = Nothing
		''' <summary>
		''' Built once per clause and reused, holding a back reference so its getters can reach this
		''' clause's entity.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property
	#End Region	
	End Class
	#End Region	

	#End Region
	''' <summary>
	''' Same lazy pattern as Where: one AggregateClause per entity until FlushData clears the field.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If
			Return _aggregateClause
		End Get
	End Property
	
	Private _aggregateClause As AggregateClause = nothing  
	#Region "AggregateClause"
	''' <summary>
	''' Mirrors WhereClause for aggregate parameters: cached per-column AggregateParameter objects
	''' plus a tear-off that creates a new one on each read.
	''' </summary>
	Public Class AggregateClause 
	#Region "TearOff's"
		
		#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Every getter creates a new AggregateParameter and adds it to the entity's Query, so each
		''' read adds another aggregate on that column.
		''' </summary>
		Public class TearOffAggregateParameter

			#Region "Constructors"
			Public Sub New(ByVal clause as AggregateClause)
				Me._clause = clause
			End Sub	
			#End Region

		
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					' The local is named where but holds an AggregateParameter, built from the
					' column name and a fresh SqlParameter the same way as the where conditions.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Documento() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Documento, Parameters.Documento)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Mes() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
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
		
			Public ReadOnly Property Nit() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Zona() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Zona, Parameters.Zona)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Fecha() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Vencimiento() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vencimiento, Parameters.Vencimiento)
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
		
			Public ReadOnly Property Saldo_ini_mes() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Saldo_ini_mes, Parameters.Saldo_ini_mes)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Debitos() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Debitos, Parameters.Debitos)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Creditos() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Creditos, Parameters.Creditos)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Gasto() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Gasto, Parameters.Gasto)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property Saldo_inicial() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Saldo_inicial, Parameters.Saldo_inicial)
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
		
			Public ReadOnly Property TasaCambio() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TasaCambio, Parameters.TasaCambio)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property
		
			Public ReadOnly Property FECHACREACION() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property
		

			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Caches the first aggregate parameter for the column, so repeated reads of
		''' Aggregate.Numero configure one aggregate instead of adding several.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Documento() As AggregateParameter 
			Get
				If _Documento_W Is Nothing Then
					_Documento_W = TearOff.Documento
				End If
				Return _Documento_W
			End Get
		End Property

		Public ReadOnly Property Mes() As AggregateParameter 
			Get
				If _Mes_W Is Nothing Then
					_Mes_W = TearOff.Mes
				End If
				Return _Mes_W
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

		Public ReadOnly Property Nit() As AggregateParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
			End Get
		End Property

		Public ReadOnly Property Zona() As AggregateParameter 
			Get
				If _Zona_W Is Nothing Then
					_Zona_W = TearOff.Zona
				End If
				Return _Zona_W
			End Get
		End Property

		Public ReadOnly Property Fecha() As AggregateParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Vencimiento() As AggregateParameter 
			Get
				If _Vencimiento_W Is Nothing Then
					_Vencimiento_W = TearOff.Vencimiento
				End If
				Return _Vencimiento_W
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

		Public ReadOnly Property Saldo_ini_mes() As AggregateParameter 
			Get
				If _Saldo_ini_mes_W Is Nothing Then
					_Saldo_ini_mes_W = TearOff.Saldo_ini_mes
				End If
				Return _Saldo_ini_mes_W
			End Get
		End Property

		Public ReadOnly Property Debitos() As AggregateParameter 
			Get
				If _Debitos_W Is Nothing Then
					_Debitos_W = TearOff.Debitos
				End If
				Return _Debitos_W
			End Get
		End Property

		Public ReadOnly Property Creditos() As AggregateParameter 
			Get
				If _Creditos_W Is Nothing Then
					_Creditos_W = TearOff.Creditos
				End If
				Return _Creditos_W
			End Get
		End Property

		Public ReadOnly Property Gasto() As AggregateParameter 
			Get
				If _Gasto_W Is Nothing Then
					_Gasto_W = TearOff.Gasto
				End If
				Return _Gasto_W
			End Get
		End Property

		Public ReadOnly Property Saldo_inicial() As AggregateParameter 
			Get
				If _Saldo_inicial_W Is Nothing Then
					_Saldo_inicial_W = TearOff.Saldo_inicial
				End If
				Return _Saldo_inicial_W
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

		Public ReadOnly Property TasaCambio() As AggregateParameter 
			Get
				If _TasaCambio_W Is Nothing Then
					_TasaCambio_W = TearOff.TasaCambio
				End If
				Return _TasaCambio_W
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() As AggregateParameter 
			Get
				If _FECHACREACION_W Is Nothing Then
					_FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return _FECHACREACION_W
			End Get
		End Property

		Private _Numero_W As AggregateParameter = nothing
		Private _Documento_W As AggregateParameter = nothing
		Private _Mes_W As AggregateParameter = nothing
		Private _Anulado_W As AggregateParameter = nothing
		Private _Nit_W As AggregateParameter = nothing
		Private _Zona_W As AggregateParameter = nothing
		Private _Fecha_W As AggregateParameter = nothing
		Private _Vencimiento_W As AggregateParameter = nothing
		Private _Valor_W As AggregateParameter = nothing
		Private _Saldo_ini_mes_W As AggregateParameter = nothing
		Private _Debitos_W As AggregateParameter = nothing
		Private _Creditos_W As AggregateParameter = nothing
		Private _Gasto_W As AggregateParameter = nothing
		Private _Saldo_inicial_W As AggregateParameter = nothing
		Private _Cuentacontable_W As AggregateParameter = nothing
		Private _TasaCambio_W As AggregateParameter = nothing
		Private _FECHACREACION_W As AggregateParameter = nothing

		''' <summary>
		''' Clears all cached aggregate parameters and then flushes them from the entity's Query,
		''' keeping the cache and the query in step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = nothing
		_Documento_W = nothing
		_Mes_W = nothing
		_Anulado_W = nothing
		_Nit_W = nothing
		_Zona_W = nothing
		_Fecha_W = nothing
		_Vencimiento_W = nothing
		_Valor_W = nothing
		_Saldo_ini_mes_W = nothing
		_Debitos_W = nothing
		_Creditos_W = nothing
		_Gasto_W = nothing
		_Saldo_inicial_W = nothing
		_Cuentacontable_W = nothing
		_TasaCambio_W = nothing
		_FECHACREACION_W = nothing
			' Without this flush the earlier aggregates would stay on the query after the cache
			' was emptied.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		Private _tearOff As TearOffAggregateParameter = nothing
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				if _tearOff Is Nothing then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

	#End Region	

	End Class
	#End Region	

	''' <summary>
	''' Builds the insert command as a stored-procedure call carrying one parameter per column, with
	''' values filled from the row by the base entity through the SourceColumn bindings.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' The procedure name follows the same bracketed prefix-plus-name pattern used for loading.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCUENTASXPAGARInsert]"
		
		' Insert and update share one parameter list, so adding a column means adding it once in
		' CreateParameters, and the Insert and Update procedures must both accept it.
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	''' <summary>
	''' Identical to the insert command apart from the procedure name; the key columns are sent
	''' among the full parameter list and the procedure decides how they are used.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCUENTASXPAGARUpdate]"
		
		CreateParameters(cmd)
		
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Sends only the three key parameters, in the order Numero, Mes, Nit, bound to the current row
	''' version, since the procedure needs nothing more to identify the row.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCUENTASXPAGARDelete]"
		
		Dim p As SqlParameter
		' Add returns the parameter it was given, so p can be configured after it has joined the
		' collection; a fresh instance from Parameters avoids sharing one SqlParameter between
		' commands.
		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

  
		Return cmd
	
	End Function
	
	''' <summary>
	''' Adds all seventeen column parameters in table order, each bound by SourceColumn to the
	''' column of the same name, so the base entity can copy each row's values into the command.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' The Current row version supplies the latest values of the row, including edits made
		' since it was loaded, rather than the originally loaded ones.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Documento)
		p.SourceColumn = ColumnNames.Documento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Zona)
		p.SourceColumn = ColumnNames.Zona
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Vencimiento)
		p.SourceColumn = ColumnNames.Vencimiento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Saldo_ini_mes)
		p.SourceColumn = ColumnNames.Saldo_ini_mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Debitos)
		p.SourceColumn = ColumnNames.Debitos
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Creditos)
		p.SourceColumn = ColumnNames.Creditos
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Gasto)
		p.SourceColumn = ColumnNames.Gasto
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Saldo_inicial)
		p.SourceColumn = ColumnNames.Saldo_inicial
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.Cuentacontable)
		p.SourceColumn = ColumnNames.Cuentacontable
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.TasaCambio)
		p.SourceColumn = ColumnNames.TasaCambio
		p.SourceVersion = DataRowVersion.Current

		' Last binding; a column added to the table also needs a Parameters property, a
		' ColumnNames constant and an entry here, or insert and update will not send it.
		p = cmd.Parameters.Add(_TBLCUENTASXPAGAR.Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current


	End Sub
	
End Class
