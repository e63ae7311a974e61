' Maps the rows of the SalidasAjustes_Encabezado table to a dOOdads entity on SQL Server, loading
' and saving them only through stored procedures. Typed properties read and write the current row
' by column name. The s_ properties expose the same 20 columns as text, where an empty string
' stands for a database null. The Where and Aggregate properties lazily build clause objects whose
' per-column properties add parameters to the base entity's Query, and those conditions build up
' until a reset or FlushData drops them. The insert, update and delete commands bind each
' SqlParameter to its column through SourceColumn, and the insert marks NUMERO as an output so the
' value the procedure sets can come back into the row.
Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so a derived class supplies the concrete type. Every typed and s_ column
''' property is Overridable, so that class can also change how any single column is read or written
''' without touching the command or query code below.
''' </summary>
Public MustInherit Class _SalidasAjustes_Encabezado
    Inherits SqlClientEntity

    ''' <summary>
    ''' Both the query source and the mapping name are set to the same table name before any load
    ''' runs. The base class reads these when it builds its own queries and maps columns, so they
    ''' have to keep naming the object the stored procedures below work on.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "SalidasAjustes_Encabezado"
        Me.MappingName = "SalidasAjustes_Encabezado"
    End Sub

	''' <summary>
	''' Only calls the base AddNew and sets no column defaults. A derived class that wants initial
	''' values can override this again and assign them after MyBase.AddNew, once the new row exists.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Drops the cached WhereClause and AggregateClause before the base flush. The next read of
	''' Where or Aggregate then builds a fresh clause whose per-column caches are empty. Without
	''' this, column properties could hand back parameter objects from an earlier query after the
	''' data and query state had been flushed.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Loads every row through the LoadAll procedure and returns the Boolean that LoadFromSql gives
	''' back. The parameter list is passed as Nothing rather than as an empty ListDictionary.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parameterList As ListDictionary = Nothing
		
    	
		' The whole name, with SchemaStoredProcedure put in front of the fixed procedure name, is
		' wrapped in one pair of square brackets. CommandType.StoredProcedure makes LoadFromSql
		' treat the text as a procedure name, not as a SQL batch.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_SalidasAjustes_EncabezadoLoadAll]", parameterList, CommandType.StoredProcedure)
		

    End Function

	Public Overridable Function LoadByPrimaryKey(ByVal NUMERO As Int32) As Boolean

		Dim parameterList As ListDictionary = New ListDictionary()
		' The entry's key is the SqlParameter object itself and its value is the Int32 argument.
		' Each read of Parameters.NUMERO creates a new instance, so this key shares no object with
		' any command or other call.
		parameterList.Add(_SalidasAjustes_Encabezado.Parameters.NUMERO, NUMERO)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_SalidasAjustes_EncabezadoLoadByPrimaryKey]", parameterList, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property here builds a brand-new SqlParameter on every read, carrying one column's
	''' name, SqlDbType and size. Because nothing is cached, the same property can feed several
	''' commands: a SqlParameterCollection will not accept a parameter that already belongs to
	''' another collection. Being Protected, it is reachable only from this class, its nested clause
	''' classes and derived classes.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				' A size of 0 on the Int, DateTime and Decimal parameters leaves the length to the
				' fixed-size SQL type. Only the Char and VarChar parameters in this class carry a
				' real length.
				Return New SqlParameter("@NUMERO", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property MES As SqlParameter
			Get
				' Char with size 6: on input the Size cuts a longer string, so a seven-character
				' value reaches the procedure as its first six characters.
				Return New SqlParameter("@MES", SqlDbType.Char, 6)
			End Get
		End Property

		Public Shared ReadOnly Property ANULADO As SqlParameter
			Get
				' ANULADO, ESPERA and TRASLADO_PYG are all plain Int parameters with no length,
				' matching their Int32 properties.
				Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FECHA As SqlParameter
			Get
				' DateTime with no size. The value comes from the FECHA column of the row, or from
				' a where or aggregate condition built on this parameter.
				Return New SqlParameter("@FECHA", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				' VarChar with size 80: text past 80 characters is cut at 80 when sent. Keeping
				' longer observations needs this size changed as well as the column and the
				' procedures.
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 80)
			End Get
		End Property

		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				' Char of length 3, as is ZONA below. A four-character value is sent as its first
				' three characters.
				Return New SqlParameter("@BODEGA", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property ESPERA As SqlParameter
			Get
				Return New SqlParameter("@ESPERA", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CUENTADEBITO As SqlParameter
			Get
				' CUENTADEBITO and CUENTACREDITO share the same VarChar 20 definition, so both
				' accounts are limited to 20 characters on input.
				Return New SqlParameter("@CUENTADEBITO", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property CUENTACREDITO As SqlParameter
			Get
				Return New SqlParameter("@CUENTACREDITO", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property VALOR As SqlParameter
			Get
				' Decimal with no precision or scale set on the parameter. VALOR and
				' PLANPRODUCCION are the only Decimal columns, and both are read and written as
				' .NET Decimal.
				Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				' Char of length 8: an input longer than eight characters is cut to eight when
				' sent.
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
			End Get
		End Property

		Public Shared ReadOnly Property TRASLADO_PYG As SqlParameter
			Get
				Return New SqlParameter("@TRASLADO_PYG", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PLANPRODUCCION As SqlParameter
			Get
				Return New SqlParameter("@PLANPRODUCCION", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PUESTOTRABAJO As SqlParameter
			Get
				Return New SqlParameter("@PUESTOTRABAJO", SqlDbType.Char, 6)
			End Get
		End Property

		Public Shared ReadOnly Property IDORDENP As SqlParameter
			Get
				' Char of length 10. The values read back through IDORDENP are whatever the column
				' returns, including any trailing spaces the database keeps for char data.
				Return New SqlParameter("@IDORDENP", SqlDbType.Char, 10)
			End Get
		End Property

		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property CLIENTE As SqlParameter
			Get
				' VarChar 20: a 25-character client code reaches the procedure cut to its first 20
				' characters.
				Return New SqlParameter("@CLIENTE", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property VENDEDOR As SqlParameter
			Get
				' VarChar with size 4, the shortest variable-length parameter here: a value such
				' as "12345" would be sent as "1234".
				Return New SqlParameter("@VENDEDOR", SqlDbType.VarChar, 4)
			End Get
		End Property

	End Class
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Database column names used as the key for every base Get and Set call, for IsColumnNull and
	''' SetColumnNull, as the SourceColumn of every command parameter, and as the column of each
	''' where and aggregate parameter. If a column is renamed in the table, the constant here
	''' changes while the property names stay the same.
	''' </summary>
	Public class ColumnNames 
		
		Public Const NUMERO As String = "NUMERO"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const BODEGA As String = "BODEGA"
		Public Const ESPERA As String = "ESPERA"
		Public Const CUENTADEBITO As String = "CUENTADEBITO"
		Public Const CUENTACREDITO As String = "CUENTACREDITO"
		Public Const VALOR As String = "VALOR"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const PLANPRODUCCION As String = "PLANPRODUCCION"
		Public Const PUESTOTRABAJO As String = "PUESTOTRABAJO"
		Public Const IDORDENP As String = "IDORDENP"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const CLIENTE As String = "CLIENTE"
		Public Const VENDEDOR As String = "VENDEDOR"

		''' <summary>
		''' Builds a shared Hashtable from column name to property name on the first call and reuses
		''' it afterwards. Lookup goes through the string's own equality, so it is case-sensitive.
		''' "VALOR" gives "VALOR", but "valor" or any name not listed gives Nothing: the indexer
		''' yields Nothing for a missing key, and CType of Nothing to String stays Nothing. With the
		''' present names, each entry maps a name to the same text.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table sits in a Shared field, so it is filled once and then used by every caller
			' of ToPropertyName.
			If ht Is Nothing Then
				ht = new Hashtable
				
				ht(NUMERO) = _SalidasAjustes_Encabezado.PropertyNames.NUMERO
				ht(MES) = _SalidasAjustes_Encabezado.PropertyNames.MES
				ht(ANULADO) = _SalidasAjustes_Encabezado.PropertyNames.ANULADO
				ht(FECHA) = _SalidasAjustes_Encabezado.PropertyNames.FECHA
				ht(OBSERVACIONES) = _SalidasAjustes_Encabezado.PropertyNames.OBSERVACIONES
				ht(BODEGA) = _SalidasAjustes_Encabezado.PropertyNames.BODEGA
				ht(ESPERA) = _SalidasAjustes_Encabezado.PropertyNames.ESPERA
				ht(CUENTADEBITO) = _SalidasAjustes_Encabezado.PropertyNames.CUENTADEBITO
				ht(CUENTACREDITO) = _SalidasAjustes_Encabezado.PropertyNames.CUENTACREDITO
				ht(VALOR) = _SalidasAjustes_Encabezado.PropertyNames.VALOR
				ht(FECHACREACION) = _SalidasAjustes_Encabezado.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _SalidasAjustes_Encabezado.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _SalidasAjustes_Encabezado.PropertyNames.TRASLADO_PYG
				ht(PLANPRODUCCION) = _SalidasAjustes_Encabezado.PropertyNames.PLANPRODUCCION
				ht(PUESTOTRABAJO) = _SalidasAjustes_Encabezado.PropertyNames.PUESTOTRABAJO
				ht(IDORDENP) = _SalidasAjustes_Encabezado.PropertyNames.IDORDENP
				ht(NUM_DOC_ESPERA) = _SalidasAjustes_Encabezado.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _SalidasAjustes_Encabezado.PropertyNames.ZONA
				ht(CLIENTE) = _SalidasAjustes_Encabezado.PropertyNames.CLIENTE
				ht(VENDEDOR) = _SalidasAjustes_Encabezado.PropertyNames.VENDEDOR

			End If
			
			' Passing Nothing as columnName makes the Hashtable indexer throw
			' ArgumentNullException instead of returning Nothing.
			Return CType(ht(columnName), String)
					
		End Function
			
		''' <summary>
		''' Starts as Nothing so the first ToPropertyName call fills it. It is separate from the
		''' field of the same name in PropertyNames, which holds the reverse mapping.
		''' </summary>
		Shared Private ht As HashTable = nothing		
	End Class
	#End Region	

	#Region "PropertyNames"
	''' <summary>
	''' Names of the typed properties, the inverse of ColumnNames. Each constant currently holds the
	''' same text as its column name, but code that needs a column should still go through
	''' ToColumnName rather than assume the two are equal.
	''' </summary>
	Public class PropertyNames 
		
		Public Const NUMERO As String = "NUMERO"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const BODEGA As String = "BODEGA"
		Public Const ESPERA As String = "ESPERA"
		Public Const CUENTADEBITO As String = "CUENTADEBITO"
		Public Const CUENTACREDITO As String = "CUENTACREDITO"
		Public Const VALOR As String = "VALOR"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const PLANPRODUCCION As String = "PLANPRODUCCION"
		Public Const PUESTOTRABAJO As String = "PUESTOTRABAJO"
		Public Const IDORDENP As String = "IDORDENP"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const CLIENTE As String = "CLIENTE"
		Public Const VENDEDOR As String = "VENDEDOR"

		''' <summary>
		''' Mirrors ToPropertyName in the other direction, with its own lazily built shared
		''' Hashtable. For example, "CLIENTE" returns "CLIENTE", while an unknown or differently
		''' cased name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
				ht = new Hashtable
				
				ht(NUMERO) = _SalidasAjustes_Encabezado.ColumnNames.NUMERO
				ht(MES) = _SalidasAjustes_Encabezado.ColumnNames.MES
				ht(ANULADO) = _SalidasAjustes_Encabezado.ColumnNames.ANULADO
				ht(FECHA) = _SalidasAjustes_Encabezado.ColumnNames.FECHA
				ht(OBSERVACIONES) = _SalidasAjustes_Encabezado.ColumnNames.OBSERVACIONES
				ht(BODEGA) = _SalidasAjustes_Encabezado.ColumnNames.BODEGA
				ht(ESPERA) = _SalidasAjustes_Encabezado.ColumnNames.ESPERA
				ht(CUENTADEBITO) = _SalidasAjustes_Encabezado.ColumnNames.CUENTADEBITO
				ht(CUENTACREDITO) = _SalidasAjustes_Encabezado.ColumnNames.CUENTACREDITO
				ht(VALOR) = _SalidasAjustes_Encabezado.ColumnNames.VALOR
				ht(FECHACREACION) = _SalidasAjustes_Encabezado.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _SalidasAjustes_Encabezado.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _SalidasAjustes_Encabezado.ColumnNames.TRASLADO_PYG
				ht(PLANPRODUCCION) = _SalidasAjustes_Encabezado.ColumnNames.PLANPRODUCCION
				ht(PUESTOTRABAJO) = _SalidasAjustes_Encabezado.ColumnNames.PUESTOTRABAJO
				ht(IDORDENP) = _SalidasAjustes_Encabezado.ColumnNames.IDORDENP
				ht(NUM_DOC_ESPERA) = _SalidasAjustes_Encabezado.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _SalidasAjustes_Encabezado.ColumnNames.ZONA
				ht(CLIENTE) = _SalidasAjustes_Encabezado.ColumnNames.CLIENTE
				ht(VENDEDOR) = _SalidasAjustes_Encabezado.ColumnNames.VENDEDOR

			End If
			
			' A Nothing propertyName throws ArgumentNullException from the Hashtable indexer, and
			' an unlisted name returns Nothing.
			Return CType(ht(propertyName), String)
					
		End Function
			
		Shared Private ht As HashTable = nothing		
	End Class
	#End Region		
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ text properties, each formed by putting "s_" in front of the property name;
	''' for example, VALOR becomes "s_VALOR". Unlike the other two name classes, this one has no
	''' lookup table, only constants.
	''' </summary>
	Public class StringPropertyNames 
		
		Public Const NUMERO As String = "s_NUMERO"
		Public Const MES As String = "s_MES"
		Public Const ANULADO As String = "s_ANULADO"
		Public Const FECHA As String = "s_FECHA"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const BODEGA As String = "s_BODEGA"
		Public Const ESPERA As String = "s_ESPERA"
		Public Const CUENTADEBITO As String = "s_CUENTADEBITO"
		Public Const CUENTACREDITO As String = "s_CUENTACREDITO"
		Public Const VALOR As String = "s_VALOR"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const PLANPRODUCCION As String = "s_PLANPRODUCCION"
		Public Const PUESTOTRABAJO As String = "s_PUESTOTRABAJO"
		Public Const IDORDENP As String = "s_IDORDENP"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"
		Public Const CLIENTE As String = "s_CLIENTE"
		Public Const VENDEDOR As String = "s_VENDEDOR"
	End Class
	#End Region	
	
	#Region "Properties" 
		''' <summary>
		''' Reads and writes NUMERO in the current row through the base integer accessors, keyed by
		''' the column name. This is the value LoadByPrimaryKey searches on and the only parameter
		''' of the delete command, and the insert command returns it as an output. To test for a
		''' null NUMERO, use s_NUMERO or IsColumnNull as the s_ getter does.
		''' </summary>
		Public Overridable Property NUMERO As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.NUMERO)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.NUMERO, Value)
			End Set
		End Property

		''' <summary>
		''' MES is kept as a .NET String and sent as Char(6). Setting an empty string here stores an
		''' empty string, whereas s_MES turns "" into a null.
		''' </summary>
		Public Overridable Property MES As String
			Get
				Return MyBase.GetString(ColumnNames.MES)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.MES, Value)
			End Set
		End Property

		''' <summary>
		''' ANULADO is held as Int32 and sent as an Int parameter. A null in the column can only be
		''' told apart from a number through s_ANULADO or IsColumnNull.
		''' </summary>
		Public Overridable Property ANULADO As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.ANULADO)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.ANULADO, Value)
			End Set
		End Property

		''' <summary>
		''' FECHA goes through the base DateTime accessors. Use s_FECHA when the column may be null,
		''' since that getter checks for null before converting.
		''' </summary>
		Public Overridable Property FECHA As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHA)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHA, Value)
			End Set
		End Property

		Public Overridable Property OBSERVACIONES As String
			Get
				Return MyBase.GetString(ColumnNames.OBSERVACIONES)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
			End Set
		End Property

		''' <summary>
		''' BODEGA is a three-character Char column on the SQL side, while this property takes any
		''' String. The length is only enforced when the parameter is sent.
		''' </summary>
		Public Overridable Property BODEGA As String
			Get
				Return MyBase.GetString(ColumnNames.BODEGA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.BODEGA, Value)
			End Set
		End Property

		Public Overridable Property ESPERA As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.ESPERA)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.ESPERA, Value)
			End Set
		End Property

		Public Overridable Property CUENTADEBITO As String
			Get
				Return MyBase.GetString(ColumnNames.CUENTADEBITO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CUENTADEBITO, Value)
			End Set
		End Property

		Public Overridable Property CUENTACREDITO As String
			Get
				Return MyBase.GetString(ColumnNames.CUENTACREDITO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CUENTACREDITO, Value)
			End Set
		End Property

		''' <summary>
		''' VALOR uses the base Decimal accessors, and the text view is s_VALOR.
		''' </summary>
		Public Overridable Property VALOR As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VALOR)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.VALOR, Value)
			End Set
		End Property

		''' <summary>
		''' FECHACREACION is stored like FECHA, as DateTime in the current row. It is also a plain
		''' input parameter to both the insert and update procedures.
		''' </summary>
		Public Overridable Property FECHACREACION As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property

		Public Overridable Property CLAVEUSUARIO As String
			Get
				Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
			End Set
		End Property

		Public Overridable Property TRASLADO_PYG As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
			End Get
			Set(ByVal Value As Int32)
				MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
			End Set
		End Property

		''' <summary>
		''' PLANPRODUCCION is held as Decimal, even though its name might suggest an identifier. Its
		''' parameter is Decimal too, so integral values travel as Decimal.
		''' </summary>
		Public Overridable Property PLANPRODUCCION As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.PLANPRODUCCION)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.PLANPRODUCCION, Value)
			End Set
		End Property

		Public Overridable Property PUESTOTRABAJO As String
			Get
				Return MyBase.GetString(ColumnNames.PUESTOTRABAJO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.PUESTOTRABAJO, Value)
			End Set
		End Property

		Public Overridable Property IDORDENP As String
			Get
				Return MyBase.GetString(ColumnNames.IDORDENP)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.IDORDENP, Value)
			End Set
		End Property

		''' <summary>
		''' NUM_DOC_ESPERA is a VarChar(12) text column read and written as a String.
		''' </summary>
		Public Overridable Property NUM_DOC_ESPERA As String
			Get
				Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
			End Set
		End Property

		Public Overridable Property ZONA As String
			Get
				Return MyBase.GetString(ColumnNames.ZONA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.ZONA, Value)
			End Set
		End Property

		Public Overridable Property CLIENTE As String
			Get
				Return MyBase.GetString(ColumnNames.CLIENTE)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CLIENTE, Value)
			End Set
		End Property

		''' <summary>
		''' VENDEDOR is the last of the 20 columns, and CreateParameters adds its parameter last.
		''' </summary>
		Public Overridable Property VENDEDOR As String
			Get
				Return MyBase.GetString(ColumnNames.VENDEDOR)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.VENDEDOR, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' Text view of NUMERO. The getter returns String.Empty for a null column without calling
		''' GetIntegerAsString, so an empty result means null, never a number. In the setter, VB's =
		''' treats Nothing like "", so assigning Nothing nulls the column as well. A string of
		''' spaces is not empty and goes to the conversion instead. Any other text goes through
		''' SetIntegerAsString, and its result is assigned to NUMERO, so the Overridable typed
		''' setter does the final write; for example, "42" ends up as 42 in the column.
		''' </summary>
		Public Overridable Property s_NUMERO As String
			Get
				If Me.IsColumnNull(ColumnNames.NUMERO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.NUMERO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NUMERO)
				Else
					Me.NUMERO = MyBase.SetIntegerAsString(ColumnNames.NUMERO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' For a string column the empty-string rule still applies, so an empty MES cannot be
		''' stored through this property: "" becomes a database null. Assign MES directly to keep an
		''' empty string.
		''' </summary>
		Public Overridable Property s_MES As String
			Get
				If Me.IsColumnNull(ColumnNames.MES) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.MES)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.MES)
				Else
					Me.MES = MyBase.SetStringAsString(ColumnNames.MES, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' For example, "1" stores 1 through the ANULADO setter, and "" or Nothing sets ANULADO to
		''' null. The getter returns "" for null, so reading back after setting "" gives "".
		''' </summary>
		Public Overridable Property s_ANULADO As String
			Get
				If Me.IsColumnNull(ColumnNames.ANULADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ANULADO)
				Else
					Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The text-to-date conversion is done by SetDateTimeAsString, and its result is written
		''' through FECHA. A null column reads back as "" rather than as a formatted minimum date.
		''' </summary>
		Public Overridable Property s_FECHA As String
			Get
				If Me.IsColumnNull(ColumnNames.FECHA) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FECHA)
				Else
					Me.FECHA = MyBase.SetDateTimeAsString(ColumnNames.FECHA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' An empty observation is always stored as null through this property. The getter gives ""
		''' for null, so a caller cannot tell an empty string from a null through s_OBSERVACIONES
		''' alone.
		''' </summary>
		Public Overridable Property s_OBSERVACIONES As String
			Get
				If Me.IsColumnNull(ColumnNames.OBSERVACIONES) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.OBSERVACIONES)
				Else
					Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_BODEGA As String
			Get
				If Me.IsColumnNull(ColumnNames.BODEGA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.BODEGA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.BODEGA)
				Else
					Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same pattern as s_ANULADO: "" or Nothing nulls ESPERA, and other text is converted by
		''' SetIntegerAsString and written through the ESPERA property.
		''' </summary>
		Public Overridable Property s_ESPERA As String
			Get
				If Me.IsColumnNull(ColumnNames.ESPERA) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ESPERA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ESPERA)
				Else
					Me.ESPERA = MyBase.SetIntegerAsString(ColumnNames.ESPERA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CUENTADEBITO As String
			Get
				If Me.IsColumnNull(ColumnNames.CUENTADEBITO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CUENTADEBITO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CUENTADEBITO)
				Else
					Me.CUENTADEBITO = MyBase.SetStringAsString(ColumnNames.CUENTADEBITO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CUENTACREDITO As String
			Get
				If Me.IsColumnNull(ColumnNames.CUENTACREDITO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CUENTACREDITO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CUENTACREDITO)
				Else
					Me.CUENTACREDITO = MyBase.SetStringAsString(ColumnNames.CUENTACREDITO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text goes through SetDecimalAsString, and the result is assigned to VALOR, so
		''' the typed setter runs. "" or Nothing clears the column to null.
		''' </summary>
		Public Overridable Property s_VALOR As String
			Get
				If Me.IsColumnNull(ColumnNames.VALOR) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.VALOR)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VALOR)
				Else
					Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Like s_FECHA, but for FECHACREACION. A null creation date reads as "", and setting ""
		''' nulls it.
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FECHACREACION)
				Else
					Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CLAVEUSUARIO As String
			Get
				If Me.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
				Else
					Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TRASLADO_PYG As String
			Get
				If Me.IsColumnNull(ColumnNames.TRASLADO_PYG) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_PYG)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
				Else
					Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' PLANPRODUCCION text goes through the decimal conversion. An empty string stores null
		''' rather than zero.
		''' </summary>
		Public Overridable Property s_PLANPRODUCCION As String
			Get
				If Me.IsColumnNull(ColumnNames.PLANPRODUCCION) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.PLANPRODUCCION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.PLANPRODUCCION)
				Else
					Me.PLANPRODUCCION = MyBase.SetDecimalAsString(ColumnNames.PLANPRODUCCION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_PUESTOTRABAJO As String
			Get
				If Me.IsColumnNull(ColumnNames.PUESTOTRABAJO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.PUESTOTRABAJO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.PUESTOTRABAJO)
				Else
					Me.PUESTOTRABAJO = MyBase.SetStringAsString(ColumnNames.PUESTOTRABAJO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_IDORDENP As String
			Get
				If Me.IsColumnNull(ColumnNames.IDORDENP) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.IDORDENP)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.IDORDENP)
				Else
					Me.IDORDENP = MyBase.SetStringAsString(ColumnNames.IDORDENP, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NUM_DOC_ESPERA As String
			Get
				If Me.IsColumnNull(ColumnNames.NUM_DOC_ESPERA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NUM_DOC_ESPERA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
				Else
					Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ZONA As String
			Get
				If Me.IsColumnNull(ColumnNames.ZONA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.ZONA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ZONA)
				Else
					Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CLIENTE As String
			Get
				If Me.IsColumnNull(ColumnNames.CLIENTE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CLIENTE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CLIENTE)
				Else
					Me.CLIENTE = MyBase.SetStringAsString(ColumnNames.CLIENTE, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' As with every s_ string property here, "" and Nothing both become a null VENDEDOR, and
		''' other text is written through the VENDEDOR setter.
		''' </summary>
		Public Overridable Property s_VENDEDOR As String
			Get
				If Me.IsColumnNull(ColumnNames.VENDEDOR) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.VENDEDOR)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VENDEDOR)
				Else
					Me.VENDEDOR = MyBase.SetStringAsString(ColumnNames.VENDEDOR, Value)
				End If
			End Set
		End Property



	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Created on first read and kept in _whereClause until FlushData clears it. Every read between
    ''' flushes returns the same clause, and with it the same cached column parameters.
    ''' </summary>
    Public ReadOnly Property Where As WhereClause
        Get
            If Me._whereClause Is Nothing Then
                Me._whereClause = New WhereClause(Me)
            End If
            Return Me._whereClause
        End Get
    End Property
	
	''' <summary>
	''' Built lazily in the same way as Where and also cleared by FlushData, so aggregate parameters
	''' cached on it last only until the next flush.
	''' </summary>
	Public ReadOnly Property Aggregate As AggregateClause
        Get
            If Me._aggregateClause Is Nothing Then
                Me._aggregateClause = New AggregateClause(Me)
            End If
            Return Me._aggregateClause
        End Get
    End Property
		
	''' <summary>
	''' Both fields start as Nothing. Nothing means "build on next access", which is how FlushData
	''' discards the previous clauses.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
	Private _aggregateClause As AggregateClause = Nothing
			
	''' <summary>
	''' Holds the entity whose Query receives the conditions. There are two routes. The column
	''' properties are cached and add one condition per column until WhereClauseReset. TearOff adds
	''' a new condition on every read, so one column can carry several conditions, such as two on
	''' FECHA.
	''' </summary>
	Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' One TearOffWhereParameter per clause, created on first use. The cached column properties
		''' below go through it, so both routes add to the same entity Query.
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

		''' <summary>
		''' Adds a fresh WhereParameter to the entity's Query on each property read and does no
		''' caching. Reading a property twice therefore adds two separate conditions on that column.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property NUMERO() As WhereParameter
				Get
					' Each condition gets the column name, a freshly built typed @NUMERO parameter
					' and the Equal operand. It is added to the entity's Query before being
					' returned to the caller.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property MES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.MES, Parameters.MES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ANULADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHA() As WhereParameter
				Get
					' A new FECHA condition is added on each read. For example, reading this twice
					' yields two FECHA conditions in the query, each with its own parameter
					' object.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHA, Parameters.FECHA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ESPERA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ESPERA, Parameters.ESPERA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTADEBITO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTADEBITO, Parameters.CUENTADEBITO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTACREDITO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTACREDITO, Parameters.CUENTACREDITO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALOR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TRASLADO_PYG() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PLANPRODUCCION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PLANPRODUCCION, Parameters.PLANPRODUCCION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PUESTOTRABAJO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PUESTOTRABAJO, Parameters.PUESTOTRABAJO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property IDORDENP() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.IDORDENP, Parameters.IDORDENP, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ZONA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CLIENTE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CLIENTE, Parameters.CLIENTE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VENDEDOR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VENDEDOR, Parameters.VENDEDOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Links back to the owning clause so the tear-off properties can reach that clause's
			''' private entity field; as a nested class it is allowed to read it.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' The first read calls TearOff.NUMERO, which adds the condition, and caches the result.
		''' Later reads return the cached object and add nothing more. Reading TearOff.NUMERO as
		''' well would add a second NUMERO condition.
		''' </summary>
		Public ReadOnly Property NUMERO() As WhereParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
			End Get
		End Property

		Public ReadOnly Property MES() As WhereParameter 
			Get
				If _MES_W Is Nothing Then
					_MES_W = TearOff.MES
				End If
				Return _MES_W
			End Get
		End Property

		Public ReadOnly Property ANULADO() As WhereParameter 
			Get
				If _ANULADO_W Is Nothing Then
					_ANULADO_W = TearOff.ANULADO
				End If
				Return _ANULADO_W
			End Get
		End Property

		''' <summary>
		''' FECHA is cached the same way: repeated reads of Where.FECHA refer to one condition until
		''' WhereClauseReset or FlushData discards the cache.
		''' </summary>
		Public ReadOnly Property FECHA() As WhereParameter 
			Get
				If _FECHA_W Is Nothing Then
					_FECHA_W = TearOff.FECHA
				End If
				Return _FECHA_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() As WhereParameter 
			Get
				If _OBSERVACIONES_W Is Nothing Then
					_OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return _OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property BODEGA() As WhereParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		Public ReadOnly Property ESPERA() As WhereParameter 
			Get
				If _ESPERA_W Is Nothing Then
					_ESPERA_W = TearOff.ESPERA
				End If
				Return _ESPERA_W
			End Get
		End Property

		Public ReadOnly Property CUENTADEBITO() As WhereParameter 
			Get
				If _CUENTADEBITO_W Is Nothing Then
					_CUENTADEBITO_W = TearOff.CUENTADEBITO
				End If
				Return _CUENTADEBITO_W
			End Get
		End Property

		Public ReadOnly Property CUENTACREDITO() As WhereParameter 
			Get
				If _CUENTACREDITO_W Is Nothing Then
					_CUENTACREDITO_W = TearOff.CUENTACREDITO
				End If
				Return _CUENTACREDITO_W
			End Get
		End Property

		Public ReadOnly Property VALOR() As WhereParameter 
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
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

		Public ReadOnly Property CLAVEUSUARIO() As WhereParameter 
			Get
				If _CLAVEUSUARIO_W Is Nothing Then
					_CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return _CLAVEUSUARIO_W
			End Get
		End Property

		Public ReadOnly Property TRASLADO_PYG() As WhereParameter 
			Get
				If _TRASLADO_PYG_W Is Nothing Then
					_TRASLADO_PYG_W = TearOff.TRASLADO_PYG
				End If
				Return _TRASLADO_PYG_W
			End Get
		End Property

		Public ReadOnly Property PLANPRODUCCION() As WhereParameter 
			Get
				If _PLANPRODUCCION_W Is Nothing Then
					_PLANPRODUCCION_W = TearOff.PLANPRODUCCION
				End If
				Return _PLANPRODUCCION_W
			End Get
		End Property

		Public ReadOnly Property PUESTOTRABAJO() As WhereParameter 
			Get
				If _PUESTOTRABAJO_W Is Nothing Then
					_PUESTOTRABAJO_W = TearOff.PUESTOTRABAJO
				End If
				Return _PUESTOTRABAJO_W
			End Get
		End Property

		Public ReadOnly Property IDORDENP() As WhereParameter 
			Get
				If _IDORDENP_W Is Nothing Then
					_IDORDENP_W = TearOff.IDORDENP
				End If
				Return _IDORDENP_W
			End Get
		End Property

		Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter 
			Get
				If _NUM_DOC_ESPERA_W Is Nothing Then
					_NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
				End If
				Return _NUM_DOC_ESPERA_W
			End Get
		End Property

		Public ReadOnly Property ZONA() As WhereParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		Public ReadOnly Property CLIENTE() As WhereParameter 
			Get
				If _CLIENTE_W Is Nothing Then
					_CLIENTE_W = TearOff.CLIENTE
				End If
				Return _CLIENTE_W
			End Get
		End Property

		Public ReadOnly Property VENDEDOR() As WhereParameter 
			Get
				If _VENDEDOR_W Is Nothing Then
					_VENDEDOR_W = TearOff.VENDEDOR
				End If
				Return _VENDEDOR_W
			End Get
		End Property

		''' <summary>
		''' One cache per column. Nothing means no condition for that column has been added through
		''' this route since the last reset.
		''' </summary>
		Private _NUMERO_W As WhereParameter = Nothing
		Private _MES_W As WhereParameter = Nothing
		Private _ANULADO_W As WhereParameter = Nothing
		Private _FECHA_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing
		Private _ESPERA_W As WhereParameter = Nothing
		Private _CUENTADEBITO_W As WhereParameter = Nothing
		Private _CUENTACREDITO_W As WhereParameter = Nothing
		Private _VALOR_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _PLANPRODUCCION_W As WhereParameter = Nothing
		Private _PUESTOTRABAJO_W As WhereParameter = Nothing
		Private _IDORDENP_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _CLIENTE_W As WhereParameter = Nothing
		Private _VENDEDOR_W As WhereParameter = Nothing

		''' <summary>
		''' Clears all 20 caches and then flushes the where parameters from the entity's Query. Both
		''' steps are needed together. Clearing only the caches would leave the old conditions in
		''' the query. Flushing only the query would leave the properties returning cached objects
		''' that are no longer in it, so a later read would not add them back.
		''' </summary>
		Public Sub WhereClauseReset()

		_NUMERO_W = Nothing
		_MES_W = Nothing
		_ANULADO_W = Nothing
		_FECHA_W = Nothing
		_OBSERVACIONES_W = Nothing
		_BODEGA_W = Nothing
		_ESPERA_W = Nothing
		_CUENTADEBITO_W = Nothing
		_CUENTACREDITO_W = Nothing
		_VALOR_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_PLANPRODUCCION_W = Nothing
		_PUESTOTRABAJO_W = Nothing
		_IDORDENP_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
		_CLIENTE_W = Nothing
		_VENDEDOR_W = Nothing
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Typed as BusinessEntity, and only its Query is used here, to add conditions and to flush
		''' them on reset.
		''' </summary>
		Private _entity As BusinessEntity

    End Class	

	''' <summary>
	''' Same structure as WhereClause, but the parameters are AggregateParameter objects with no
	''' operand, added through the Query's AddAggregateParameter. Column properties cache, and
	''' TearOff adds a new aggregate on every read.
	''' </summary>
	Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' One TearOffAggregateParameter per aggregate clause, built on first read and reused, so
		''' both routes reach the same entity Query.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If
				
				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffAggregateParameter = Nothing

		''' <summary>
		''' Each property read builds an AggregateParameter for one column and adds it to the
		''' entity's Query. Reading VALOR twice, for example, adds two aggregates on VALOR.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property NUMERO() As AggregateParameter
				Get
					' The local is named where, but it holds an aggregate parameter built from the
					' column name and a freshly created typed SqlParameter.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property MES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MES, Parameters.MES)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ANULADO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHA, Parameters.FECHA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BODEGA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, Parameters.BODEGA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ESPERA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ESPERA, Parameters.ESPERA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTADEBITO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTADEBITO, Parameters.CUENTADEBITO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTACREDITO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTACREDITO, Parameters.CUENTACREDITO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALOR() As AggregateParameter
				Get
					' VALOR aggregates carry the Decimal parameter definition, and each read adds
					' one more aggregate to the Query.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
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

			Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TRASLADO_PYG() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PLANPRODUCCION() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PLANPRODUCCION, Parameters.PLANPRODUCCION)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PUESTOTRABAJO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PUESTOTRABAJO, Parameters.PUESTOTRABAJO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property IDORDENP() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.IDORDENP, Parameters.IDORDENP)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ZONA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CLIENTE() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLIENTE, Parameters.CLIENTE)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VENDEDOR() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VENDEDOR, Parameters.VENDEDOR)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Gives the tear-off access to the owning clause's entity so it can add aggregates to
			''' that entity's Query.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' Caches the first aggregate added for NUMERO and returns it on later reads, so it is
		''' added only once until AggregateClauseReset. Mixing this with TearOff.NUMERO adds a
		''' second one.
		''' </summary>
		Public ReadOnly Property NUMERO() As AggregateParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
			End Get
		End Property

		Public ReadOnly Property MES() As AggregateParameter 
			Get
				If _MES_W Is Nothing Then
					_MES_W = TearOff.MES
				End If
				Return _MES_W
			End Get
		End Property

		Public ReadOnly Property ANULADO() As AggregateParameter 
			Get
				If _ANULADO_W Is Nothing Then
					_ANULADO_W = TearOff.ANULADO
				End If
				Return _ANULADO_W
			End Get
		End Property

		Public ReadOnly Property FECHA() As AggregateParameter 
			Get
				If _FECHA_W Is Nothing Then
					_FECHA_W = TearOff.FECHA
				End If
				Return _FECHA_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() As AggregateParameter 
			Get
				If _OBSERVACIONES_W Is Nothing Then
					_OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return _OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property BODEGA() As AggregateParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		Public ReadOnly Property ESPERA() As AggregateParameter 
			Get
				If _ESPERA_W Is Nothing Then
					_ESPERA_W = TearOff.ESPERA
				End If
				Return _ESPERA_W
			End Get
		End Property

		Public ReadOnly Property CUENTADEBITO() As AggregateParameter 
			Get
				If _CUENTADEBITO_W Is Nothing Then
					_CUENTADEBITO_W = TearOff.CUENTADEBITO
				End If
				Return _CUENTADEBITO_W
			End Get
		End Property

		Public ReadOnly Property CUENTACREDITO() As AggregateParameter 
			Get
				If _CUENTACREDITO_W Is Nothing Then
					_CUENTACREDITO_W = TearOff.CUENTACREDITO
				End If
				Return _CUENTACREDITO_W
			End Get
		End Property

		''' <summary>
		''' Cached VALOR aggregate. Repeated reads of Aggregate.VALOR refer to one entry in the
		''' Query until a reset or flush.
		''' </summary>
		Public ReadOnly Property VALOR() As AggregateParameter 
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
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

		Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter 
			Get
				If _CLAVEUSUARIO_W Is Nothing Then
					_CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return _CLAVEUSUARIO_W
			End Get
		End Property

		Public ReadOnly Property TRASLADO_PYG() As AggregateParameter 
			Get
				If _TRASLADO_PYG_W Is Nothing Then
					_TRASLADO_PYG_W = TearOff.TRASLADO_PYG
				End If
				Return _TRASLADO_PYG_W
			End Get
		End Property

		Public ReadOnly Property PLANPRODUCCION() As AggregateParameter 
			Get
				If _PLANPRODUCCION_W Is Nothing Then
					_PLANPRODUCCION_W = TearOff.PLANPRODUCCION
				End If
				Return _PLANPRODUCCION_W
			End Get
		End Property

		Public ReadOnly Property PUESTOTRABAJO() As AggregateParameter 
			Get
				If _PUESTOTRABAJO_W Is Nothing Then
					_PUESTOTRABAJO_W = TearOff.PUESTOTRABAJO
				End If
				Return _PUESTOTRABAJO_W
			End Get
		End Property

		Public ReadOnly Property IDORDENP() As AggregateParameter 
			Get
				If _IDORDENP_W Is Nothing Then
					_IDORDENP_W = TearOff.IDORDENP
				End If
				Return _IDORDENP_W
			End Get
		End Property

		Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter 
			Get
				If _NUM_DOC_ESPERA_W Is Nothing Then
					_NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
				End If
				Return _NUM_DOC_ESPERA_W
			End Get
		End Property

		Public ReadOnly Property ZONA() As AggregateParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		Public ReadOnly Property CLIENTE() As AggregateParameter 
			Get
				If _CLIENTE_W Is Nothing Then
					_CLIENTE_W = TearOff.CLIENTE
				End If
				Return _CLIENTE_W
			End Get
		End Property

		Public ReadOnly Property VENDEDOR() As AggregateParameter 
			Get
				If _VENDEDOR_W Is Nothing Then
					_VENDEDOR_W = TearOff.VENDEDOR
				End If
				Return _VENDEDOR_W
			End Get
		End Property

		''' <summary>
		''' One cache per column for the aggregate route. Nothing means nothing has been added for
		''' that column since the last reset.
		''' </summary>
		Private _NUMERO_W As AggregateParameter = Nothing
		Private _MES_W As AggregateParameter = Nothing
		Private _ANULADO_W As AggregateParameter = Nothing
		Private _FECHA_W As AggregateParameter = Nothing
		Private _OBSERVACIONES_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _ESPERA_W As AggregateParameter = Nothing
		Private _CUENTADEBITO_W As AggregateParameter = Nothing
		Private _CUENTACREDITO_W As AggregateParameter = Nothing
		Private _VALOR_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _PLANPRODUCCION_W As AggregateParameter = Nothing
		Private _PUESTOTRABAJO_W As AggregateParameter = Nothing
		Private _IDORDENP_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _CLIENTE_W As AggregateParameter = Nothing
		Private _VENDEDOR_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the 20 aggregate caches, then flushes the Query's aggregate parameters, so the
		''' caches and the query stay in step. Where conditions are left untouched, since they are
		''' cleared only by WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_NUMERO_W = Nothing
		_MES_W = Nothing
		_ANULADO_W = Nothing
		_FECHA_W = Nothing
		_OBSERVACIONES_W = Nothing
		_BODEGA_W = Nothing
		_ESPERA_W = Nothing
		_CUENTADEBITO_W = Nothing
		_CUENTACREDITO_W = Nothing
		_VALOR_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_PLANPRODUCCION_W = Nothing
		_PUESTOTRABAJO_W = Nothing
		_IDORDENP_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
		_CLIENTE_W = Nothing
		_VENDEDOR_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity

    End Class	

	#End Region	

	#Region "Mighty SQL Override Functions"
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand
		cmd = new SqlCommand
		
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_SalidasAjustes_EncabezadoInsert]"
		
		CreateParameters(cmd) 

		Dim p As SqlParameter
		' Parameters.NUMERO is used here only for its ParameterName. The object it creates is
		' never added to the command.
		p = cmd.Parameters(Parameters.NUMERO.ParameterName)
		' With Output direction and its SourceColumn set to NUMERO, the value the insert procedure
		' gives @NUMERO can be mapped back into the row's NUMERO column.
		p.Direction = ParameterDirection.Output
		
		Return cmd
			
	End Function
	
	''' <summary>
	''' Sends all 20 current column values, NUMERO included, as inputs, so the update procedure
	''' receives the key alongside every other column. A column left out of CreateParameters would
	''' not reach the procedure.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand

		Dim cmd As SqlCommand
		cmd = new SqlCommand
		
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_SalidasAjustes_EncabezadoUpdate]"
		
		CreateParameters(cmd)

		Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand
		cmd = new SqlCommand
		
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_SalidasAjustes_EncabezadoDelete]"
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Used by both the insert and the update command. Each parameter is bound through SourceColumn
	''' to its column and uses the Current row version, so values come from the row as edited, not
	''' as first loaded. Adding a column needs a Parameters property, a ColumnNames constant and an
	''' entry here. Both procedures must then declare the new parameter, because SQL Server rejects
	''' a call that passes a parameter the procedure does not declare.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' NUMERO is added first, but the insert command finds it later by name, not by position,
		' so reordering these entries does not affect that lookup.
		p = cmd.Parameters.Add(Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MES)
		p.SourceColumn = ColumnNames.MES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANULADO)
		p.SourceColumn = ColumnNames.ANULADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHA)
		p.SourceColumn = ColumnNames.FECHA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ESPERA)
		p.SourceColumn = ColumnNames.ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CUENTADEBITO)
		p.SourceColumn = ColumnNames.CUENTADEBITO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CUENTACREDITO)
		p.SourceColumn = ColumnNames.CUENTACREDITO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VALOR)
		p.SourceColumn = ColumnNames.VALOR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TRASLADO_PYG)
		p.SourceColumn = ColumnNames.TRASLADO_PYG
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PLANPRODUCCION)
		p.SourceColumn = ColumnNames.PLANPRODUCCION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PUESTOTRABAJO)
		p.SourceColumn = ColumnNames.PUESTOTRABAJO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.IDORDENP)
		p.SourceColumn = ColumnNames.IDORDENP
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLIENTE)
		p.SourceColumn = ColumnNames.CLIENTE
		p.SourceVersion = DataRowVersion.Current

		' Last parameter in the list. Insert and update both end with VENDEDOR, and a new column
		' would be added after it.
		p = cmd.Parameters.Add(Parameters.VENDEDOR)
		p.SourceColumn = ColumnNames.VENDEDOR
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	#End Region	

End Class
