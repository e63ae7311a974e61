' Maps the TBLCOMPRAS table onto a dOOdads SqlClientEntity, giving typed and text access to its 24
' columns and the stored-procedure commands used to load, insert, update and delete rows. Loading
' goes through LoadAll or LoadByPrimaryKey, which pass a bracketed procedure name and a
' ListDictionary of SqlParameter keys to the base LoadFromSql. Saving goes through the Get*Command
' overrides, which bind every parameter to its source column via CreateParameters. The nested
' ColumnNames, PropertyNames and StringPropertyNames hold the name constants that every other
' member keys on, and Parameters supplies a fresh SqlParameter on each access. Where and Aggregate
' lazily build clause objects that add filter or aggregate parameters to the entity's Query, and
' FlushData drops both clauses so later queries start with empty caches.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so it is only used through a subclass. The Overridable members
''' (LoadByPrimaryKey and every typed and string column property) are where such a subclass can
''' change behaviour.
''' </summary>
Public MustInherit Class _TBLCOMPRAS
    Inherits SqlClientEntity

    ''' <summary>
    ''' Query source and mapping name are both set to the bare table name. The stored-procedure
    ''' names used below are built separately from SchemaStoredProcedure and do not read these
    ''' values.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "TBLCOMPRAS"
        Me.MappingName = "TBLCOMPRAS"
    End Sub

    ''' <summary>
    ''' Delegates straight to the base AddNew. No column defaults are set here, so a new row's
    ''' columns keep whatever the base assigns them.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

	''' <summary>
	''' Drops the cached clause objects before the base flush. The next read of Where or Aggregate
	''' then builds a new clause whose per-column caches are all empty, so a WhereParameter or
	''' AggregateParameter obtained before the flush is never handed back again.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	Public Function LoadAll() As Boolean
		' Stays Nothing because the load-all procedure is called without arguments, and it is
		' passed to LoadFromSql as-is.
		Dim parameterList As ListDictionary = Nothing
		
    	
		' The procedure name is the SchemaStoredProcedure prefix followed by
		' proc_TBLCOMPRASLoadAll, wrapped in square brackets. The Boolean from LoadFromSql is
		' returned unchanged.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCOMPRASLoadAll]", parameterList, CommandType.StoredProcedure)
		
	End Function
	
	''' <summary>
	''' Loads the row whose NUMERO equals the argument. It uses the same name-building scheme as
	''' LoadAll, but with the LoadByPrimaryKey procedure and one Int argument.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(Byval NUMERO As Integer) As Boolean
		
		Dim parameterList As ListDictionary = New ListDictionary()
		' The dictionary key is a new Int SqlParameter named @NUMERO and the value is the boxed
		' argument; for example, LoadByPrimaryKey(42) pairs @NUMERO with 42. Parameters.NUMERO
		' builds a new object on each access, so this key is not shared with any command.
		parameterList.Add(_TBLCOMPRAS.Parameters.NUMERO, NUMERO)

		
		
		' Returns LoadFromSql's Boolean directly, so the caller sees the base class's success flag
		' rather than a row count.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCOMPRASLoadByPrimaryKey]", parameterList, CommandType.StoredProcedure)

	End Function
		
		
	#Region "Parameters"	
	''' <summary>
	''' Each property builds a new SqlParameter on every read instead of caching one. ADO.NET
	''' refuses to add one SqlParameter to two parameter collections, so fresh instances let the
	''' loaders, filters, aggregates and commands all use the same definition. Every name carries
	''' the @ prefix SqlClient uses for procedure parameters.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Int with size 0, since a fixed-length type's size is implied by its SqlDbType. This is
		''' the key: it is the only parameter of LoadByPrimaryKey and GetDeleteCommand, and it
		''' becomes an output in GetInsertCommand.
		''' </summary>
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				Return New SqlParameter("@NUMERO", SqlDbType.Int, 0)
			End Get
		End Property

		''' <summary>
		''' Int, size 0; must stay in step with the Integer property ESPERA and its
		''' GetInteger/SetInteger calls.
		''' </summary>
		Public Shared ReadOnly Property ESPERA As SqlParameter
			Get
				Return New SqlParameter("@ESPERA", SqlDbType.Int, 0)
			End Get
		End Property

		''' <summary>
		''' VarChar capped at 6 characters. SqlClient sends at most Size characters of an input
		''' string, so a 7-character MES value would go out as its first 6.
		''' </summary>
		Public Shared ReadOnly Property MES As SqlParameter
			Get
				Return New SqlParameter("@MES", SqlDbType.VarChar, 6)
			End Get
		End Property

		''' <summary>
		''' Int, size 0; paired with the Integer ANULADO property and the integer text conversion in
		''' s_ANULADO.
		''' </summary>
		Public Shared ReadOnly Property ANULADO As SqlParameter
			Get
				Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
			End Get
		End Property

		''' <summary>
		''' DateTime, size 0. An Equal filter built from it matches only rows whose stored value
		''' equals the whole DateTime, time of day included.
		''' </summary>
		Public Shared ReadOnly Property FECHA As SqlParameter
			Get
				Return New SqlParameter("@FECHA", SqlDbType.DateTime, 0)
			End Get
		End Property

		''' <summary>
		''' DateTime, size 0; paired with the DateTime VENCIMIENTO property.
		''' </summary>
		Public Shared ReadOnly Property VENCIMIENTO As SqlParameter
			Get
				Return New SqlParameter("@VENCIMIENTO", SqlDbType.DateTime, 0)
			End Get
		End Property

		''' <summary>
		''' VarChar capped at 12 characters, the same width as DOCUMENTO and NUM_DOC_ESPERA.
		''' </summary>
		Public Shared ReadOnly Property FACTURA As SqlParameter
			Get
				Return New SqlParameter("@FACTURA", SqlDbType.VarChar, 12)
			End Get
		End Property

		''' <summary>
		''' VarChar of up to 20 characters, the widest string parameter in this class; a
		''' 25-character value would be sent as its first 20.
		''' </summary>
		Public Shared ReadOnly Property NIT As SqlParameter
			Get
				Return New SqlParameter("@NIT", SqlDbType.VarChar, 20)
			End Get
		End Property

		''' <summary>
		''' VarChar of 3 characters, the same width as ZONA.
		''' </summary>
		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				Return New SqlParameter("@BODEGA", SqlDbType.VarChar, 3)
			End Get
		End Property

		''' <summary>
		''' Decimal with size 0 and no precision or scale set here. Eight columns share this shape,
		''' and each pairs with a Decimal property and GetDecimal/SetDecimal.
		''' </summary>
		Public Shared ReadOnly Property VALOR As SqlParameter
			Get
				Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Decimal, size 0; paired with DESCUENTO.
		''' </summary>
		Public Shared ReadOnly Property DESCUENTO As SqlParameter
			Get
				Return New SqlParameter("@DESCUENTO", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Decimal, size 0; paired with IVA.
		''' </summary>
		Public Shared ReadOnly Property IVA As SqlParameter
			Get
				Return New SqlParameter("@IVA", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' VarChar of 2 characters, the narrowest string parameter here; a value such as "ABC"
		''' would be sent as "AB".
		''' </summary>
		Public Shared ReadOnly Property CODIGORETENCION As SqlParameter
			Get
				Return New SqlParameter("@CODIGORETENCION", SqlDbType.VarChar, 2)
			End Get
		End Property

		''' <summary>
		''' Decimal, size 0; paired with RETEFUENTE.
		''' </summary>
		Public Shared ReadOnly Property RETEFUENTE As SqlParameter
			Get
				Return New SqlParameter("@RETEFUENTE", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Decimal, size 0; paired with ANTICIPOIVA.
		''' </summary>
		Public Shared ReadOnly Property ANTICIPOIVA As SqlParameter
			Get
				Return New SqlParameter("@ANTICIPOIVA", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Decimal, size 0; paired with RETENCIONICA.
		''' </summary>
		Public Shared ReadOnly Property RETENCIONICA As SqlParameter
			Get
				Return New SqlParameter("@RETENCIONICA", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' DateTime, size 0. Like every other parameter it is bound for both insert and update, so
		''' this column is sent from the row on each save.
		''' </summary>
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property

		''' <summary>
		''' VarChar of 8 characters; paired with the String CLAVEUSUARIO property.
		''' </summary>
		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.VarChar, 8)
			End Get
		End Property

		''' <summary>
		''' Int, size 0, the last of the four Int parameters.
		''' </summary>
		Public Shared ReadOnly Property TRASLADOGM As SqlParameter
			Get
				Return New SqlParameter("@TRASLADOGM", SqlDbType.Int, 0)
			End Get
		End Property

		''' <summary>
		''' Decimal, size 0; paired with RETENCIONIVA.
		''' </summary>
		Public Shared ReadOnly Property RETENCIONIVA As SqlParameter
			Get
				Return New SqlParameter("@RETENCIONIVA", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Decimal, size 0; paired with BASEIVA.
		''' </summary>
		Public Shared ReadOnly Property BASEIVA As SqlParameter
			Get
				Return New SqlParameter("@BASEIVA", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' VarChar of 12 characters, matching FACTURA and NUM_DOC_ESPERA.
		''' </summary>
		Public Shared ReadOnly Property DOCUMENTO As SqlParameter
			Get
				Return New SqlParameter("@DOCUMENTO", SqlDbType.VarChar, 12)
			End Get
		End Property

		''' <summary>
		''' VarChar of 12 characters.
		''' </summary>
		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property

		''' <summary>
		''' VarChar of 3 characters, the last parameter CreateParameters adds.
		''' </summary>
		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.VarChar, 3)
			End Get
		End Property

	End class	
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Holds the column names as constants. The typed and string properties, the where and
	''' aggregate parameters and every command parameter's SourceColumn all read these values, so
	''' each must equal the real column name exactly.
	''' </summary>
	Public class ColumnNames
		
		''' <summary>
		''' Used as the SourceColumn for the key in all three commands and as the lookup key in
		''' NUMERO and s_NUMERO.
		''' </summary>
		Public Const NUMERO As String = "NUMERO"
		Public Const ESPERA As String = "ESPERA"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const VENCIMIENTO As String = "VENCIMIENTO"
		Public Const FACTURA As String = "FACTURA"
		Public Const NIT As String = "NIT"
		Public Const BODEGA As String = "BODEGA"
		Public Const VALOR As String = "VALOR"
		Public Const DESCUENTO As String = "DESCUENTO"
		Public Const IVA As String = "IVA"
		Public Const CODIGORETENCION As String = "CODIGORETENCION"
		Public Const RETEFUENTE As String = "RETEFUENTE"
		Public Const ANTICIPOIVA As String = "ANTICIPOIVA"
		Public Const RETENCIONICA As String = "RETENCIONICA"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADOGM As String = "TRASLADOGM"
		Public Const RETENCIONIVA As String = "RETENCIONIVA"
		Public Const BASEIVA As String = "BASEIVA"
		Public Const DOCUMENTO As String = "DOCUMENTO"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

		''' <summary>
		''' Looks a column name up in a Shared table built on the first call; for example,
		''' ToPropertyName("NIT") returns "NIT". The Hashtable uses its default case-sensitive
		''' comparer, so "nit" is not found.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' ht is Shared, so the table is filled on the first call from any instance and reused
			' by every later call.
			If ht Is Nothing Then
			
				' Each of the 24 assignments below maps a ColumnNames constant to the
				' PropertyNames constant of the same column.
				ht = new Hashtable
				
				ht(NUMERO) = _TBLCOMPRAS.PropertyNames.NUMERO
				ht(ESPERA) = _TBLCOMPRAS.PropertyNames.ESPERA
				ht(MES) = _TBLCOMPRAS.PropertyNames.MES
				ht(ANULADO) = _TBLCOMPRAS.PropertyNames.ANULADO
				ht(FECHA) = _TBLCOMPRAS.PropertyNames.FECHA
				ht(VENCIMIENTO) = _TBLCOMPRAS.PropertyNames.VENCIMIENTO
				ht(FACTURA) = _TBLCOMPRAS.PropertyNames.FACTURA
				ht(NIT) = _TBLCOMPRAS.PropertyNames.NIT
				ht(BODEGA) = _TBLCOMPRAS.PropertyNames.BODEGA
				ht(VALOR) = _TBLCOMPRAS.PropertyNames.VALOR
				ht(DESCUENTO) = _TBLCOMPRAS.PropertyNames.DESCUENTO
				ht(IVA) = _TBLCOMPRAS.PropertyNames.IVA
				ht(CODIGORETENCION) = _TBLCOMPRAS.PropertyNames.CODIGORETENCION
				ht(RETEFUENTE) = _TBLCOMPRAS.PropertyNames.RETEFUENTE
				ht(ANTICIPOIVA) = _TBLCOMPRAS.PropertyNames.ANTICIPOIVA
				ht(RETENCIONICA) = _TBLCOMPRAS.PropertyNames.RETENCIONICA
				ht(FECHACREACION) = _TBLCOMPRAS.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _TBLCOMPRAS.PropertyNames.CLAVEUSUARIO
				ht(TRASLADOGM) = _TBLCOMPRAS.PropertyNames.TRASLADOGM
				ht(RETENCIONIVA) = _TBLCOMPRAS.PropertyNames.RETENCIONIVA
				ht(BASEIVA) = _TBLCOMPRAS.PropertyNames.BASEIVA
				ht(DOCUMENTO) = _TBLCOMPRAS.PropertyNames.DOCUMENTO
				ht(NUM_DOC_ESPERA) = _TBLCOMPRAS.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _TBLCOMPRAS.PropertyNames.ZONA

			End If
			
			' A missing key makes the Hashtable indexer return Nothing, and CType of Nothing to
			' String is Nothing. An unknown column name therefore yields Nothing rather than an
			' exception.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Separate from the field of the same name in PropertyNames; each class keeps its own map.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	
	End class
	#End Region
	
	#Region "PropertyNames"
	''' <summary>
	''' Holds the names of the typed properties. Every value here equals the matching ColumnNames
	''' value, so a conversion in either direction returns its input for each of the 24 known names.
	''' </summary>
	Public Class PropertyNames
	
		Public Const NUMERO As string = "NUMERO"
		Public Const ESPERA As string = "ESPERA"
		Public Const MES As string = "MES"
		Public Const ANULADO As string = "ANULADO"
		Public Const FECHA As string = "FECHA"
		Public Const VENCIMIENTO As string = "VENCIMIENTO"
		Public Const FACTURA As string = "FACTURA"
		Public Const NIT As string = "NIT"
		Public Const BODEGA As string = "BODEGA"
		Public Const VALOR As string = "VALOR"
		Public Const DESCUENTO As string = "DESCUENTO"
		Public Const IVA As string = "IVA"
		Public Const CODIGORETENCION As string = "CODIGORETENCION"
		Public Const RETEFUENTE As string = "RETEFUENTE"
		Public Const ANTICIPOIVA As string = "ANTICIPOIVA"
		Public Const RETENCIONICA As string = "RETENCIONICA"
		Public Const FECHACREACION As string = "FECHACREACION"
		Public Const CLAVEUSUARIO As string = "CLAVEUSUARIO"
		Public Const TRASLADOGM As string = "TRASLADOGM"
		Public Const RETENCIONIVA As string = "RETENCIONIVA"
		Public Const BASEIVA As string = "BASEIVA"
		Public Const DOCUMENTO As string = "DOCUMENTO"
		Public Const NUM_DOC_ESPERA As string = "NUM_DOC_ESPERA"
		Public Const ZONA As string = "ZONA"

		''' <summary>
		''' Reverse of ToPropertyName, built lazily in its own Shared table. ToColumnName("VALOR")
		''' returns "VALOR", and an unknown or differently cased name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			' Filled once, on the first call.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(NUMERO) = _TBLCOMPRAS.ColumnNames.NUMERO
				ht(ESPERA) = _TBLCOMPRAS.ColumnNames.ESPERA
				ht(MES) = _TBLCOMPRAS.ColumnNames.MES
				ht(ANULADO) = _TBLCOMPRAS.ColumnNames.ANULADO
				ht(FECHA) = _TBLCOMPRAS.ColumnNames.FECHA
				ht(VENCIMIENTO) = _TBLCOMPRAS.ColumnNames.VENCIMIENTO
				ht(FACTURA) = _TBLCOMPRAS.ColumnNames.FACTURA
				ht(NIT) = _TBLCOMPRAS.ColumnNames.NIT
				ht(BODEGA) = _TBLCOMPRAS.ColumnNames.BODEGA
				ht(VALOR) = _TBLCOMPRAS.ColumnNames.VALOR
				ht(DESCUENTO) = _TBLCOMPRAS.ColumnNames.DESCUENTO
				ht(IVA) = _TBLCOMPRAS.ColumnNames.IVA
				ht(CODIGORETENCION) = _TBLCOMPRAS.ColumnNames.CODIGORETENCION
				ht(RETEFUENTE) = _TBLCOMPRAS.ColumnNames.RETEFUENTE
				ht(ANTICIPOIVA) = _TBLCOMPRAS.ColumnNames.ANTICIPOIVA
				ht(RETENCIONICA) = _TBLCOMPRAS.ColumnNames.RETENCIONICA
				ht(FECHACREACION) = _TBLCOMPRAS.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _TBLCOMPRAS.ColumnNames.CLAVEUSUARIO
				ht(TRASLADOGM) = _TBLCOMPRAS.ColumnNames.TRASLADOGM
				ht(RETENCIONIVA) = _TBLCOMPRAS.ColumnNames.RETENCIONIVA
				ht(BASEIVA) = _TBLCOMPRAS.ColumnNames.BASEIVA
				ht(DOCUMENTO) = _TBLCOMPRAS.ColumnNames.DOCUMENTO
				ht(NUM_DOC_ESPERA) = _TBLCOMPRAS.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _TBLCOMPRAS.ColumnNames.ZONA

			End If
			
			' Same Nothing-on-miss behaviour as ToPropertyName.
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Shared per class, so it is filled once and kept independent of ColumnNames.ht.
		''' </summary>
		Shared Private ht As Hashtable = Nothing				
		
	End Class
	#End Region		
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Holds the names of the s_ text properties. Each is the property name with an s_ prefix, for
	''' callers that bind to the formatted text rather than the typed value.
	''' </summary>
	Public Class StringPropertyNames
	
		''' <summary>
		''' Matches the s_NUMERO property declared below.
		''' </summary>
		Public Const NUMERO As string = "s_NUMERO"
		Public Const ESPERA As string = "s_ESPERA"
		Public Const MES As string = "s_MES"
		Public Const ANULADO As string = "s_ANULADO"
		Public Const FECHA As string = "s_FECHA"
		Public Const VENCIMIENTO As string = "s_VENCIMIENTO"
		Public Const FACTURA As string = "s_FACTURA"
		Public Const NIT As string = "s_NIT"
		Public Const BODEGA As string = "s_BODEGA"
		Public Const VALOR As string = "s_VALOR"
		Public Const DESCUENTO As string = "s_DESCUENTO"
		Public Const IVA As string = "s_IVA"
		Public Const CODIGORETENCION As string = "s_CODIGORETENCION"
		Public Const RETEFUENTE As string = "s_RETEFUENTE"
		Public Const ANTICIPOIVA As string = "s_ANTICIPOIVA"
		Public Const RETENCIONICA As string = "s_RETENCIONICA"
		Public Const FECHACREACION As string = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As string = "s_CLAVEUSUARIO"
		Public Const TRASLADOGM As string = "s_TRASLADOGM"
		Public Const RETENCIONIVA As string = "s_RETENCIONIVA"
		Public Const BASEIVA As string = "s_BASEIVA"
		Public Const DOCUMENTO As string = "s_DOCUMENTO"
		Public Const NUM_DOC_ESPERA As string = "s_NUM_DOC_ESPERA"
		Public Const ZONA As string = "s_ZONA"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed access to the key column through the base GetInteger/SetInteger, keyed by the
		''' column-name constant. Its Integer type must agree with the Int declared in
		''' Parameters.NUMERO, because both describe the same column.
		''' </summary>
		Public Overridable Property NUMERO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.NUMERO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.NUMERO, Value)
			End Set
		End Property

		''' <summary>
		''' Integer column through GetInteger/SetInteger; s_ESPERA is the text form of the same
		''' value.
		''' </summary>
		Public Overridable Property ESPERA As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.ESPERA)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ESPERA, Value)
			End Set
		End Property

		''' <summary>
		''' String column through GetString/SetString. Setting it directly bypasses the
		''' empty-to-null rule that s_MES applies, so an empty string can only be stored this way.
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
		''' Integer column; s_ANULADO exposes the same value as text.
		''' </summary>
		Public Overridable Property ANULADO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.ANULADO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ANULADO, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime column through GetDateTime/SetDateTime; s_FECHA offers the same value as text.
		''' </summary>
		Public Overridable Property FECHA As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHA)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHA, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime column, read and written like FECHA.
		''' </summary>
		Public Overridable Property VENCIMIENTO As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.VENCIMIENTO)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.VENCIMIENTO, Value)
			End Set
		End Property

		''' <summary>
		''' String column declared 12 characters wide in Parameters.
		''' </summary>
		Public Overridable Property FACTURA As String
			Get
				Return MyBase.GetString(ColumnNames.FACTURA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.FACTURA, Value)
			End Set
		End Property

		''' <summary>
		''' String column declared 20 characters wide in Parameters.
		''' </summary>
		Public Overridable Property NIT As String
			Get
				Return MyBase.GetString(ColumnNames.NIT)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NIT, Value)
			End Set
		End Property

		''' <summary>
		''' String column declared 3 characters wide in Parameters.
		''' </summary>
		Public Overridable Property BODEGA As String
			Get
				Return MyBase.GetString(ColumnNames.BODEGA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.BODEGA, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal column through GetDecimal/SetDecimal; the other seven Decimal properties follow
		''' the same shape.
		''' </summary>
		Public Overridable Property VALOR As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VALOR)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.VALOR, Value)
			End Set
		End Property

		Public Overridable Property DESCUENTO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.DESCUENTO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.DESCUENTO, Value)
			End Set
		End Property

		Public Overridable Property IVA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.IVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.IVA, Value)
			End Set
		End Property

		''' <summary>
		''' String column declared 2 characters wide in Parameters.
		''' </summary>
		Public Overridable Property CODIGORETENCION As String
			Get
				Return MyBase.GetString(ColumnNames.CODIGORETENCION)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CODIGORETENCION, Value)
			End Set
		End Property

		Public Overridable Property RETEFUENTE As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.RETEFUENTE)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.RETEFUENTE, Value)
			End Set
		End Property

		Public Overridable Property ANTICIPOIVA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.ANTICIPOIVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.ANTICIPOIVA, Value)
			End Set
		End Property

		Public Overridable Property RETENCIONICA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.RETENCIONICA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.RETENCIONICA, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime column, sent from the row like every other column on insert and update.
		''' </summary>
		Public Overridable Property FECHACREACION As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property

		''' <summary>
		''' String column declared 8 characters wide.
		''' </summary>
		Public Overridable Property CLAVEUSUARIO As String
			Get
				Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
			End Set
		End Property

		''' <summary>
		''' Integer column through GetInteger/SetInteger.
		''' </summary>
		Public Overridable Property TRASLADOGM As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.TRASLADOGM)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.TRASLADOGM, Value)
			End Set
		End Property

		Public Overridable Property RETENCIONIVA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.RETENCIONIVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.RETENCIONIVA, Value)
			End Set
		End Property

		Public Overridable Property BASEIVA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.BASEIVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.BASEIVA, Value)
			End Set
		End Property

		''' <summary>
		''' String column declared 12 characters wide.
		''' </summary>
		Public Overridable Property DOCUMENTO As String
			Get
				Return MyBase.GetString(ColumnNames.DOCUMENTO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DOCUMENTO, Value)
			End Set
		End Property

		''' <summary>
		''' String column declared 12 characters wide.
		''' </summary>
		Public Overridable Property NUM_DOC_ESPERA As String
			Get
				Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
			End Set
		End Property

		''' <summary>
		''' String column declared 3 characters wide, the last typed property.
		''' </summary>
		Public Overridable Property ZONA As String
			Get
				Return MyBase.GetString(ColumnNames.ZONA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.ZONA, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' Text view of NUMERO. The getter returns String.Empty for a null column and otherwise the
		''' base integer-to-text form; the setter treats an empty string as a request to null the
		''' column.
		''' </summary>
		Public Overridable Property s_NUMERO As String
			Get
				' Testing for null first means the base GetIntegerAsString is only reached for
				' columns that hold a value.
				If Me.IsColumnNull(ColumnNames.NUMERO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.NUMERO)
				End If
			End Get
			Set(ByVal Value As String)
				' VB's = on strings treats Nothing as equal to String.Empty, so assigning either
				' "" or Nothing nulls the column. Reading s_NUMERO afterwards returns String.Empty
				' again.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NUMERO)
				Else
					' The text goes to the base SetIntegerAsString, and its result is written
					' through the Overridable NUMERO property. A subclass override of NUMERO
					' therefore also sees values set as text.
					Me.NUMERO = MyBase.SetIntegerAsString(ColumnNames.NUMERO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null and empty handling as s_NUMERO, using the integer conversions on ESPERA.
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

		''' <summary>
		''' For a string column the conversion is text to text, but the empty check still runs
		''' first. Assigning "" therefore stores null in MES, never an empty string.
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
					' The base result is routed through the Overridable MES property, as with the
					' integer columns.
					Me.MES = MyBase.SetStringAsString(ColumnNames.MES, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer text view of ANULADO, with the same rules as s_NUMERO.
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
		''' Date text view. The getter uses GetDateTimeAsString, and the setter passes the text to
		''' SetDateTimeAsString and then writes the result through FECHA.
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
		''' Date text view of VENCIMIENTO; an empty or Nothing value nulls the column.
		''' </summary>
		Public Overridable Property s_VENCIMIENTO As String
			Get
				If Me.IsColumnNull(ColumnNames.VENCIMIENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.VENCIMIENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VENCIMIENTO)
				Else
					Me.VENCIMIENTO = MyBase.SetDateTimeAsString(ColumnNames.VENCIMIENTO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Like s_MES, an empty FACTURA is stored as null rather than as an empty string.
		''' </summary>
		Public Overridable Property s_FACTURA As String
			Get
				If Me.IsColumnNull(ColumnNames.FACTURA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.FACTURA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FACTURA)
				Else
					Me.FACTURA = MyBase.SetStringAsString(ColumnNames.FACTURA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String text view of NIT; Nothing and "" both null the column.
		''' </summary>
		Public Overridable Property s_NIT As String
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

		''' <summary>
		''' String text view of BODEGA, with the same empty-to-null rule.
		''' </summary>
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
		''' Decimal text view. The getter uses GetDecimalAsString, and the setter writes the result
		''' of SetDecimalAsString through VALOR.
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
		''' Decimal text view of DESCUENTO; an empty value nulls the column instead of setting it to
		''' zero.
		''' </summary>
		Public Overridable Property s_DESCUENTO As String
			Get
				If Me.IsColumnNull(ColumnNames.DESCUENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DESCUENTO)
				Else
					Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text view of IVA, same rules as s_VALOR.
		''' </summary>
		Public Overridable Property s_IVA As String
			Get
				If Me.IsColumnNull(ColumnNames.IVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.IVA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.IVA)
				Else
					Me.IVA = MyBase.SetDecimalAsString(ColumnNames.IVA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String text view of CODIGORETENCION; an empty code becomes null.
		''' </summary>
		Public Overridable Property s_CODIGORETENCION As String
			Get
				If Me.IsColumnNull(ColumnNames.CODIGORETENCION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CODIGORETENCION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CODIGORETENCION)
				Else
					Me.CODIGORETENCION = MyBase.SetStringAsString(ColumnNames.CODIGORETENCION, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text view of RETEFUENTE.
		''' </summary>
		Public Overridable Property s_RETEFUENTE As String
			Get
				If Me.IsColumnNull(ColumnNames.RETEFUENTE) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.RETEFUENTE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RETEFUENTE)
				Else
					Me.RETEFUENTE = MyBase.SetDecimalAsString(ColumnNames.RETEFUENTE, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text view of ANTICIPOIVA.
		''' </summary>
		Public Overridable Property s_ANTICIPOIVA As String
			Get
				If Me.IsColumnNull(ColumnNames.ANTICIPOIVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.ANTICIPOIVA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ANTICIPOIVA)
				Else
					Me.ANTICIPOIVA = MyBase.SetDecimalAsString(ColumnNames.ANTICIPOIVA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text view of RETENCIONICA.
		''' </summary>
		Public Overridable Property s_RETENCIONICA As String
			Get
				If Me.IsColumnNull(ColumnNames.RETENCIONICA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.RETENCIONICA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RETENCIONICA)
				Else
					Me.RETENCIONICA = MyBase.SetDecimalAsString(ColumnNames.RETENCIONICA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Date text view of FECHACREACION, same rules as s_FECHA.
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

		''' <summary>
		''' String text view of CLAVEUSUARIO; an empty value becomes null.
		''' </summary>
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

		''' <summary>
		''' Integer text view of TRASLADOGM, same rules as s_NUMERO.
		''' </summary>
		Public Overridable Property s_TRASLADOGM As String
			Get
				If Me.IsColumnNull(ColumnNames.TRASLADOGM) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.TRASLADOGM)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TRASLADOGM)
				Else
					Me.TRASLADOGM = MyBase.SetIntegerAsString(ColumnNames.TRASLADOGM, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text view of RETENCIONIVA.
		''' </summary>
		Public Overridable Property s_RETENCIONIVA As String
			Get
				If Me.IsColumnNull(ColumnNames.RETENCIONIVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.RETENCIONIVA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RETENCIONIVA)
				Else
					Me.RETENCIONIVA = MyBase.SetDecimalAsString(ColumnNames.RETENCIONIVA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text view of BASEIVA.
		''' </summary>
		Public Overridable Property s_BASEIVA As String
			Get
				If Me.IsColumnNull(ColumnNames.BASEIVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.BASEIVA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.BASEIVA)
				Else
					Me.BASEIVA = MyBase.SetDecimalAsString(ColumnNames.BASEIVA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String text view of DOCUMENTO; an empty value becomes null.
		''' </summary>
		Public Overridable Property s_DOCUMENTO As String
			Get
				If Me.IsColumnNull(ColumnNames.DOCUMENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DOCUMENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DOCUMENTO)
				Else
					Me.DOCUMENTO = MyBase.SetStringAsString(ColumnNames.DOCUMENTO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String text view of NUM_DOC_ESPERA; an empty value becomes null.
		''' </summary>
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

		''' <summary>
		''' String text view of ZONA, the last text property; an empty value becomes null.
		''' </summary>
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


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters on the owning entity's Query, and each column appears twice. The
    ''' TearOff version adds a new WhereParameter on every read. The property on this class adds one
    ''' on its first read and then returns that cached object, so repeated reads of Where.NIT refer
    ''' to a single condition.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' Kept as a BusinessEntity because the clause only needs that entity's Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Created on first read and kept for the life of the clause, so every tear-off read
		''' registers on the same entity.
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
		''' Nothing until TearOff is first read.
		''' </summary>
		Private _tearOff As TearOffWhereParameter

        ''' <summary>
        ''' Every read of a tear-off property builds a fresh WhereParameter, with its own
        ''' SqlParameter, and appends it to the Query. Reading TearOff.FECHA twice therefore yields
        ''' two independent FECHA conditions, each able to hold its own value.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
		
	
			Public ReadOnly Property NUMERO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
					' Reaches the private _entity of the enclosing WhereClause, which VB allows
					' from a nested class. Registration happens before the caller sets anything,
					' so even a read whose result is ignored leaves a parameter in the Query.
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property ESPERA() As WhereParameter
				Get
					' Same pattern for ESPERA: each read adds another condition.
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ESPERA, Parameters.ESPERA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property MES() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.MES, Parameters.MES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property ANULADO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property FECHA() As WhereParameter
				Get
					' A FECHA condition starts as Equal on the full DateTime value.
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.FECHA, Parameters.FECHA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property VENCIMIENTO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.VENCIMIENTO, Parameters.VENCIMIENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property FACTURA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.FACTURA, Parameters.FACTURA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property NIT() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.NIT, Parameters.NIT, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property VALOR() As WhereParameter
				Get
					' A VALOR condition starts as Equal on the Decimal value.
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property DESCUENTO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property IVA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.IVA, Parameters.IVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property CODIGORETENCION() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.CODIGORETENCION, Parameters.CODIGORETENCION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property RETEFUENTE() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.RETEFUENTE, Parameters.RETEFUENTE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property ANTICIPOIVA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ANTICIPOIVA, Parameters.ANTICIPOIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property RETENCIONICA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.RETENCIONICA, Parameters.RETENCIONICA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property TRASLADOGM() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.TRASLADOGM, Parameters.TRASLADOGM, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property RETENCIONIVA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.RETENCIONIVA, Parameters.RETENCIONIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property BASEIVA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.BASEIVA, Parameters.BASEIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property DOCUMENTO() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property ZONA() As WhereParameter
				Get
					' Last tear-off; same build-register-return order as the others.
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property


			''' <summary>
			''' Back-reference set once in the constructor; every tear-off property goes through it
			''' to reach the entity.
			''' </summary>
			Private _clause as WhereClause
		End Class

		''' <summary>
		''' The first read delegates to TearOff.NUMERO, which registers the parameter. Later reads
		''' return the cached object without adding another condition.
		''' </summary>
		Public ReadOnly Property NUMERO() As WhereParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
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
		''' Cached FECHA condition; it is built and registered once until WhereClauseReset or
		''' FlushData.
		''' </summary>
		Public ReadOnly Property FECHA() As WhereParameter 
			Get
				If _FECHA_W Is Nothing Then
					_FECHA_W = TearOff.FECHA
				End If
				Return _FECHA_W
			End Get
		End Property

		Public ReadOnly Property VENCIMIENTO() As WhereParameter 
			Get
				If _VENCIMIENTO_W Is Nothing Then
					_VENCIMIENTO_W = TearOff.VENCIMIENTO
				End If
				Return _VENCIMIENTO_W
			End Get
		End Property

		Public ReadOnly Property FACTURA() As WhereParameter 
			Get
				If _FACTURA_W Is Nothing Then
					_FACTURA_W = TearOff.FACTURA
				End If
				Return _FACTURA_W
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

		Public ReadOnly Property BODEGA() As WhereParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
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

		Public ReadOnly Property DESCUENTO() As WhereParameter 
			Get
				If _DESCUENTO_W Is Nothing Then
					_DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return _DESCUENTO_W
			End Get
		End Property

		Public ReadOnly Property IVA() As WhereParameter 
			Get
				If _IVA_W Is Nothing Then
					_IVA_W = TearOff.IVA
				End If
				Return _IVA_W
			End Get
		End Property

		Public ReadOnly Property CODIGORETENCION() As WhereParameter 
			Get
				If _CODIGORETENCION_W Is Nothing Then
					_CODIGORETENCION_W = TearOff.CODIGORETENCION
				End If
				Return _CODIGORETENCION_W
			End Get
		End Property

		Public ReadOnly Property RETEFUENTE() As WhereParameter 
			Get
				If _RETEFUENTE_W Is Nothing Then
					_RETEFUENTE_W = TearOff.RETEFUENTE
				End If
				Return _RETEFUENTE_W
			End Get
		End Property

		Public ReadOnly Property ANTICIPOIVA() As WhereParameter 
			Get
				If _ANTICIPOIVA_W Is Nothing Then
					_ANTICIPOIVA_W = TearOff.ANTICIPOIVA
				End If
				Return _ANTICIPOIVA_W
			End Get
		End Property

		Public ReadOnly Property RETENCIONICA() As WhereParameter 
			Get
				If _RETENCIONICA_W Is Nothing Then
					_RETENCIONICA_W = TearOff.RETENCIONICA
				End If
				Return _RETENCIONICA_W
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

		Public ReadOnly Property TRASLADOGM() As WhereParameter 
			Get
				If _TRASLADOGM_W Is Nothing Then
					_TRASLADOGM_W = TearOff.TRASLADOGM
				End If
				Return _TRASLADOGM_W
			End Get
		End Property

		Public ReadOnly Property RETENCIONIVA() As WhereParameter 
			Get
				If _RETENCIONIVA_W Is Nothing Then
					_RETENCIONIVA_W = TearOff.RETENCIONIVA
				End If
				Return _RETENCIONIVA_W
			End Get
		End Property

		Public ReadOnly Property BASEIVA() As WhereParameter 
			Get
				If _BASEIVA_W Is Nothing Then
					_BASEIVA_W = TearOff.BASEIVA
				End If
				Return _BASEIVA_W
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As WhereParameter 
			Get
				If _DOCUMENTO_W Is Nothing Then
					_DOCUMENTO_W = TearOff.DOCUMENTO
				End If
				Return _DOCUMENTO_W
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

		''' <summary>
		''' Cached ZONA condition, the last of the 24.
		''' </summary>
		Public ReadOnly Property ZONA() As WhereParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column, Nothing until that column's property is first read;
		''' WhereClauseReset sets all of them back to Nothing.
		''' </summary>
		Private _NUMERO_W As WhereParameter = Nothing
		Private _ESPERA_W As WhereParameter = Nothing
		Private _MES_W As WhereParameter = Nothing
		Private _ANULADO_W As WhereParameter = Nothing
		Private _FECHA_W As WhereParameter = Nothing
		Private _VENCIMIENTO_W As WhereParameter = Nothing
		Private _FACTURA_W As WhereParameter = Nothing
		Private _NIT_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing
		Private _VALOR_W As WhereParameter = Nothing
		Private _DESCUENTO_W As WhereParameter = Nothing
		Private _IVA_W As WhereParameter = Nothing
		Private _CODIGORETENCION_W As WhereParameter = Nothing
		Private _RETEFUENTE_W As WhereParameter = Nothing
		Private _ANTICIPOIVA_W As WhereParameter = Nothing
		Private _RETENCIONICA_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADOGM_W As WhereParameter = Nothing
		Private _RETENCIONIVA_W As WhereParameter = Nothing
		Private _BASEIVA_W As WhereParameter = Nothing
		Private _DOCUMENTO_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing


		''' <summary>
		''' Clears all 24 caches and then flushes the Query's where parameters. Both halves are
		''' needed. Flushing alone would leave cached objects no longer in the Query, so
		''' Where.NUMERO would return a parameter that filters nothing. Clearing alone would leave
		''' the old conditions in the Query.
		''' </summary>
		Public Sub WhereClauseReset()

		_NUMERO_W = Nothing
		_ESPERA_W = Nothing
		_MES_W = Nothing
		_ANULADO_W = Nothing
		_FECHA_W = Nothing
		_VENCIMIENTO_W = Nothing
		_FACTURA_W = Nothing
		_NIT_W = Nothing
		_BODEGA_W = Nothing
		_VALOR_W = Nothing
		_DESCUENTO_W = Nothing
		_IVA_W = Nothing
		_CODIGORETENCION_W = Nothing
		_RETEFUENTE_W = Nothing
		_ANTICIPOIVA_W = Nothing
		_RETENCIONICA_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADOGM_W = Nothing
		_RETENCIONIVA_W = Nothing
		_BASEIVA_W = Nothing
		_DOCUMENTO_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
				' Runs after the caches are cleared, so the next property read both builds and
				' registers a new parameter.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Owning entity, read by both this clause and its tear-off.
		''' </summary>
		Private _entity As BusinessEntity
    End Class    

	''' <summary>
	''' One WhereClause per entity, created on first read. FlushData sets the field back to Nothing,
	''' so the next read starts with empty caches.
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
    ''' Aggregate counterpart of WhereClause with the same two access paths. TearOff adds a new
    ''' AggregateParameter per read, while the plain properties add one per column until
    ''' AggregateClauseReset or FlushData.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Created once per clause, like the where tear-off.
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
        ''' Each read builds an AggregateParameter from the column name and a fresh SqlParameter and
        ''' appends it through AddAggregateParameter. Unlike the where version, no operand is
        ''' passed.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
		
		
			Public ReadOnly Property NUMERO() As AggregateParameter
				Get
					' Registers a NUMERO aggregate on the entity's Query before returning it.
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property ESPERA() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.ESPERA, Parameters.ESPERA)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property MES() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.MES, Parameters.MES)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property ANULADO() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property FECHA() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.FECHA, Parameters.FECHA)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property VENCIMIENTO() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.VENCIMIENTO, Parameters.VENCIMIENTO)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property FACTURA() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.FACTURA, Parameters.FACTURA)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property NIT() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.NIT, Parameters.NIT)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property BODEGA() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, Parameters.BODEGA)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property VALOR() As AggregateParameter
				Get
					' A VALOR aggregate built on the Decimal parameter definition.
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property DESCUENTO() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property IVA() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.IVA, Parameters.IVA)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property CODIGORETENCION() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.CODIGORETENCION, Parameters.CODIGORETENCION)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property RETEFUENTE() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.RETEFUENTE, Parameters.RETEFUENTE)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property ANTICIPOIVA() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.ANTICIPOIVA, Parameters.ANTICIPOIVA)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property RETENCIONICA() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.RETENCIONICA, Parameters.RETENCIONICA)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property TRASLADOGM() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADOGM, Parameters.TRASLADOGM)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property RETENCIONIVA() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.RETENCIONIVA, Parameters.RETENCIONIVA)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property BASEIVA() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.BASEIVA, Parameters.BASEIVA)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property DOCUMENTO() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter
				Get
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property

			Public ReadOnly Property ZONA() As AggregateParameter
				Get
					' Last aggregate tear-off; same build-register-return order.
					Dim aggregateParam As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
					Me._clause._entity.Query.AddAggregateParameter(aggregateParam)
					Return aggregateParam
				End Get
			End Property


			''' <summary>
			''' Back-reference to the enclosing clause, set in the constructor.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' Cached like the where properties: only the first read registers an aggregate for NUMERO.
		''' </summary>
		Public ReadOnly Property NUMERO() As AggregateParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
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

		Public ReadOnly Property VENCIMIENTO() As AggregateParameter 
			Get
				If _VENCIMIENTO_W Is Nothing Then
					_VENCIMIENTO_W = TearOff.VENCIMIENTO
				End If
				Return _VENCIMIENTO_W
			End Get
		End Property

		Public ReadOnly Property FACTURA() As AggregateParameter 
			Get
				If _FACTURA_W Is Nothing Then
					_FACTURA_W = TearOff.FACTURA
				End If
				Return _FACTURA_W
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

		Public ReadOnly Property BODEGA() As AggregateParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		''' <summary>
		''' Cached VALOR aggregate, registered once until reset.
		''' </summary>
		Public ReadOnly Property VALOR() As AggregateParameter 
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As AggregateParameter 
			Get
				If _DESCUENTO_W Is Nothing Then
					_DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return _DESCUENTO_W
			End Get
		End Property

		Public ReadOnly Property IVA() As AggregateParameter 
			Get
				If _IVA_W Is Nothing Then
					_IVA_W = TearOff.IVA
				End If
				Return _IVA_W
			End Get
		End Property

		Public ReadOnly Property CODIGORETENCION() As AggregateParameter 
			Get
				If _CODIGORETENCION_W Is Nothing Then
					_CODIGORETENCION_W = TearOff.CODIGORETENCION
				End If
				Return _CODIGORETENCION_W
			End Get
		End Property

		Public ReadOnly Property RETEFUENTE() As AggregateParameter 
			Get
				If _RETEFUENTE_W Is Nothing Then
					_RETEFUENTE_W = TearOff.RETEFUENTE
				End If
				Return _RETEFUENTE_W
			End Get
		End Property

		Public ReadOnly Property ANTICIPOIVA() As AggregateParameter 
			Get
				If _ANTICIPOIVA_W Is Nothing Then
					_ANTICIPOIVA_W = TearOff.ANTICIPOIVA
				End If
				Return _ANTICIPOIVA_W
			End Get
		End Property

		Public ReadOnly Property RETENCIONICA() As AggregateParameter 
			Get
				If _RETENCIONICA_W Is Nothing Then
					_RETENCIONICA_W = TearOff.RETENCIONICA
				End If
				Return _RETENCIONICA_W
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

		Public ReadOnly Property TRASLADOGM() As AggregateParameter 
			Get
				If _TRASLADOGM_W Is Nothing Then
					_TRASLADOGM_W = TearOff.TRASLADOGM
				End If
				Return _TRASLADOGM_W
			End Get
		End Property

		Public ReadOnly Property RETENCIONIVA() As AggregateParameter 
			Get
				If _RETENCIONIVA_W Is Nothing Then
					_RETENCIONIVA_W = TearOff.RETENCIONIVA
				End If
				Return _RETENCIONIVA_W
			End Get
		End Property

		Public ReadOnly Property BASEIVA() As AggregateParameter 
			Get
				If _BASEIVA_W Is Nothing Then
					_BASEIVA_W = TearOff.BASEIVA
				End If
				Return _BASEIVA_W
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As AggregateParameter 
			Get
				If _DOCUMENTO_W Is Nothing Then
					_DOCUMENTO_W = TearOff.DOCUMENTO
				End If
				Return _DOCUMENTO_W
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

		''' <summary>
		''' Cached ZONA aggregate, the last of the 24.
		''' </summary>
		Public ReadOnly Property ZONA() As AggregateParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		''' <summary>
		''' Cache slots reuse the _W suffix of the where clause but hold AggregateParameter objects.
		''' </summary>
		Private _NUMERO_W As AggregateParameter = Nothing
		Private _ESPERA_W As AggregateParameter = Nothing
		Private _MES_W As AggregateParameter = Nothing
		Private _ANULADO_W As AggregateParameter = Nothing
		Private _FECHA_W As AggregateParameter = Nothing
		Private _VENCIMIENTO_W As AggregateParameter = Nothing
		Private _FACTURA_W As AggregateParameter = Nothing
		Private _NIT_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _VALOR_W As AggregateParameter = Nothing
		Private _DESCUENTO_W As AggregateParameter = Nothing
		Private _IVA_W As AggregateParameter = Nothing
		Private _CODIGORETENCION_W As AggregateParameter = Nothing
		Private _RETEFUENTE_W As AggregateParameter = Nothing
		Private _ANTICIPOIVA_W As AggregateParameter = Nothing
		Private _RETENCIONICA_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADOGM_W As AggregateParameter = Nothing
		Private _RETENCIONIVA_W As AggregateParameter = Nothing
		Private _BASEIVA_W As AggregateParameter = Nothing
		Private _DOCUMENTO_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the 24 aggregate caches, then flushes the Query's aggregate parameters. The same
		''' pairing as WhereClauseReset keeps cached objects and the Query from drifting apart.
		''' </summary>
		Public Sub AggregateClauseReset()

		_NUMERO_W = Nothing
		_ESPERA_W = Nothing
		_MES_W = Nothing
		_ANULADO_W = Nothing
		_FECHA_W = Nothing
		_VENCIMIENTO_W = Nothing
		_FACTURA_W = Nothing
		_NIT_W = Nothing
		_BODEGA_W = Nothing
		_VALOR_W = Nothing
		_DESCUENTO_W = Nothing
		_IVA_W = Nothing
		_CODIGORETENCION_W = Nothing
		_RETEFUENTE_W = Nothing
		_ANTICIPOIVA_W = Nothing
		_RETENCIONICA_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADOGM_W = Nothing
		_RETENCIONIVA_W = Nothing
		_BASEIVA_W = Nothing
		_DOCUMENTO_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
				' Runs after the caches are cleared, so the next read registers a new aggregate.
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
    End Class    

	''' <summary>
	''' One AggregateClause per entity, rebuilt after FlushData sets the field to Nothing.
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
	  	
	
	#Region "Insert Method "

	''' <summary>
	''' Builds the insert command from the bracketed, schema-prefixed Insert procedure name.
	''' CreateParameters binds all 24 parameters, and then NUMERO alone is switched to an output.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOMPRASInsert]"
		    
		CreateParameters(cmd)
		' Parameters.NUMERO is used here only for its name, @NUMERO. It is a new object, so the
		' indexer is needed to find the instance already in cmd.Parameters; setting Direction on
		' the new object would not change the command.
		Dim p As SqlParameter = cmd.Parameters(Parameters.NUMERO.ParameterName)
	    ' NUMERO keeps SourceColumn NUMERO, so under the command's default UpdatedRowSource of
	    ' Both an adapter copies the returned value back into the saved row's NUMERO column.
	    p.Direction = ParameterDirection.Output
	
		Return cmd
		
	End Function
	
	#End Region

	#Region "Update Method "

	''' <summary>
	''' Builds the update command: the same 24 parameters, all left as inputs, NUMERO included. The
	''' procedure receives the key from the row's current values together with every other column.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOMPRASUpdate]"
		    
		CreateParameters(cmd)
		
		Return cmd
		
	End Function
	
	#End Region	
	
	#Region "Delete Methods"
   
	''' <summary>
	''' Builds the delete command, which binds only NUMERO from the row; no other column reaches the
	''' procedure.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOMPRASDelete]"
		
    	Dim p As SqlParameter
		' Uses a fresh SqlParameter, so this command shares no parameter instance with the insert
		' or update command.
		p = cmd.Parameters.Add(Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		p.SourceVersion = DataRowVersion.Current

	
		Return cmd
		
	End Function
	#End Region	
	
	#Region "PrepareParameters Methods"
	
	''' <summary>
	''' Adds one parameter per column, in Parameters order, each with SourceColumn set to its column
	''' name so an adapter fills every value from the row being saved. Insert and update share this
	''' list, and only the insert changes a parameter afterwards. With CommandType.StoredProcedure,
	''' SqlClient passes parameters by name, so each name must match the procedure's own parameter.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Each Add receives a new SqlParameter from Parameters, so the commands never share an
		' instance.
		p = cmd.Parameters.Add(Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		' Current sends the row's present values rather than the values it held when loaded.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ESPERA)
		p.SourceColumn = ColumnNames.ESPERA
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

		p = cmd.Parameters.Add(Parameters.VENCIMIENTO)
		p.SourceColumn = ColumnNames.VENCIMIENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FACTURA)
		p.SourceColumn = ColumnNames.FACTURA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NIT)
		p.SourceColumn = ColumnNames.NIT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		' Decimal columns are bound the same way; no precision or scale is set on them here.
		p = cmd.Parameters.Add(Parameters.VALOR)
		p.SourceColumn = ColumnNames.VALOR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DESCUENTO)
		p.SourceColumn = ColumnNames.DESCUENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.IVA)
		p.SourceColumn = ColumnNames.IVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CODIGORETENCION)
		p.SourceColumn = ColumnNames.CODIGORETENCION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RETEFUENTE)
		p.SourceColumn = ColumnNames.RETEFUENTE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANTICIPOIVA)
		p.SourceColumn = ColumnNames.ANTICIPOIVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RETENCIONICA)
		p.SourceColumn = ColumnNames.RETENCIONICA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TRASLADOGM)
		p.SourceColumn = ColumnNames.TRASLADOGM
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RETENCIONIVA)
		p.SourceColumn = ColumnNames.RETENCIONIVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BASEIVA)
		p.SourceColumn = ColumnNames.BASEIVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DOCUMENTO)
		p.SourceColumn = ColumnNames.DOCUMENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		' ZONA is bound last, like the rest; adding a column means adding a matching block here,
		' plus a Parameters property and a ColumnNames constant.
		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
	#End Region	
	
End Class
