#Region "Using directives"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region
''' <summary>
''' Abstract entity for table TBLFACTURASN. Rows are loaded and saved only through the
''' proc_TBLFACTURASN* stored procedures, and filters and aggregates go through Where and Aggregate.
''' </summary>
Public MustInherit Class _TBLFACTURASN
	Inherits SqlClientEntity

	''' <summary>
	''' Runs before any load, filter or save on the instance. Both values are the bare table name
	''' with no prefix. Every stored procedure name in this class is instead built at call time from
	''' SchemaStoredProcedure plus a fixed proc_TBLFACTURASN name, so changing the prefix affects
	''' the procedures only and leaves these two values as they are.
	''' </summary>
	Public Sub New()
		' QuerySource and MappingName name the same table, so rows read by dynamic queries and
		' rows saved through the procedures map to the same columns.
		Me.QuerySource = "TBLFACTURASN"
		Me.MappingName = "TBLFACTURASN"
	End Sub

	''' <summary>
	''' Passes straight to the base class and adds no behavior of its own. Because it is declared
	''' Overrides, a subclass can wrap the call, for example to assign starting values through the
	''' typed or s_ properties once MyBase.AddNew has returned.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	Public Overrides Sub FlushData()
		' The cached clauses hold parameters tied to the query being flushed. Setting them to
		' Nothing makes the next read of Where or Aggregate build a fresh clause with empty
		' caches.
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		' The clause fields are cleared before the base flush runs. An object that a caller took
		' from Where or Aggregate earlier is not touched. It keeps its own _entity and still adds
		' parameters to this entity's Query when its properties are read, but later reads of Where
		' and Aggregate return new, empty clauses that know nothing of it.
		MyBase.FlushData()
	End Sub

	''' <summary>
	''' Loads through a fixed procedure name and returns the Boolean from LoadFromSql unchanged. No
	''' check is added here, so the meaning of True and False is decided by the base class. The
	''' brackets enclose the schema prefix and the procedure name together as one piece of text.
	''' </summary>
	Public Function LoadAll() As Boolean
		Dim parameters As ListDictionary = Nothing
		' The LoadAll procedure takes no parameters, so none are passed. Its name is prefixed with
		' SchemaStoredProcedure and must match the procedure in the database.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASNLoadAll]", parameters, CommandType.StoredProcedure)
	End Function

	''' <summary>
	''' NUMERO is the key. It is sent as Char(12), so it follows the padding and cutting rule in
	''' Parameters.NUMERO. Returns whatever LoadFromSql returns.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal NUMERO As String) As Boolean
		' A new dictionary is built on every call, so no parameter from an earlier load is carried
		' into this one, even when the same instance loads several times.
		Dim parameters As ListDictionary = New ListDictionary()
		' The key is a new SqlParameter from Parameters.NUMERO, which carries the @NUMERO name,
		' the Char type and size 12. The value is the caller's string exactly as given. A Nothing
		' argument is passed on as it is, and its effect is left to LoadFromSql and the procedure.
		parameters.Add(_TBLFACTURASN.Parameters.NUMERO, NUMERO)
		' Uses the same bracketed naming as LoadAll. The row is looked up by NUMERO alone, the
		' same single key that GetDeleteCommand binds, so both paths rely on NUMERO identifying
		' exactly one row.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASNLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
	End Function

#Region "Properties"

	''' <summary>
	''' Typed access to NUMERO. The Integer, Decimal and DateTime properties cannot hold null, so
	''' null must be read or written through the s_ properties.
	''' </summary>
	Public Overridable Property NUMERO As String
		Get
			' ColumnNames.NUMERO names the DataTable column that the base getter reads. Each typed
			' property in this region uses one base Get/Set pair chosen by its .NET type.
			' GetString and SetString serve the 24 text columns, whose save parameters are Char or
			' VarChar.
			Return MyBase.GetString(ColumnNames.NUMERO)
		End Get
		Set(ByVal Value As String)
			' The setter checks no length. A 14-character value stays whole in the row and is cut
			' only when a command built from Parameters.NUMERO sends it, so the row and the stored
			' record can differ until the next load.
			MyBase.SetString(ColumnNames.NUMERO, Value)
		End Set
	End Property

	''' <summary>
	''' Text column saved as VarChar(6). Assigning "ABCDEFGH" keeps all eight characters in the row,
	''' but the insert or update command sends "ABCDEF".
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
	''' Integer column. Null is reachable only through s_ANULADO.
	''' </summary>
	Public Overridable Property ANULADO As Integer
		Get
			' GetInteger and SetInteger back the seven Int columns: ANULADO, ESPERA, IMPRESO,
			' TRASLADO_GM, ORIGINARIA, CPAGO and SERIALES. Each one matches an SqlDbType.Int
			' parameter declared with size 0.
			Return MyBase.GetInteger(ColumnNames.ANULADO)
		End Get
		Set(ByVal Value As Integer)
			' Any Integer is accepted. This class sets no range, so a value such as -5 or 7 is
			' stored and saved as given.
			MyBase.SetInteger(ColumnNames.ANULADO, Value)
		End Set
	End Property

	''' <summary>
	''' DateTime column. Null is reachable only through s_FECHA.
	''' </summary>
	Public Overridable Property FECHA As DateTime
		Get
			' GetDateTime and SetDateTime back the three DateTime columns: FECHA, VENCIMIENTO and
			' FECHACREACION. Each matches an SqlDbType.DateTime parameter.
			Return MyBase.GetDateTime(ColumnNames.FECHA)
		End Get
		Set(ByVal Value As DateTime)
			' No range check is made here. SQL Server's datetime type covers a narrower range than
			' .NET DateTime, so a value such as DateTime.MinValue can sit in the row but fails
			' when the save command sends it.
			MyBase.SetDateTime(ColumnNames.FECHA, Value)
		End Set
	End Property

	''' <summary>
	''' Text column saved as VarChar(20), the same limit as ICOTERM. A 25-character value is kept in
	''' the row and sent as its first 20 characters.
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
	''' Second DateTime column. Nothing in this class compares it with FECHA, so any order between
	''' the two dates is accepted and saved.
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
	''' Saved as VarChar(4). That is longer than CODIGORETENCION (2) and than TERMINAL, BODEGA and
	''' ZONA (3 each), and shorter than every other text column.
	''' </summary>
	Public Overridable Property VENDEDOR As String
		Get
			Return MyBase.GetString(ColumnNames.VENDEDOR)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.VENDEDOR, Value)
		End Set
	End Property

	''' <summary>
	''' Saved as VarChar(3), like BODEGA and ZONA. "ABCD" is held whole in the row but sent as
	''' "ABC".
	''' </summary>
	Public Overridable Property TERMINAL As String
		Get
			Return MyBase.GetString(ColumnNames.TERMINAL)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.TERMINAL, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal column. Null is reachable only through s_VALOR.
	''' </summary>
	Public Overridable Property VALOR As Decimal
		Get
			' GetDecimal and SetDecimal back the thirteen Decimal columns. None of their save
			' parameters sets a precision or scale.
			Return MyBase.GetDecimal(ColumnNames.VALOR)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.VALOR, Value)
		End Set
	End Property

	''' <summary>
	''' Independent Decimal column. This class computes no Decimal column from another, so
	''' DESCUENTO, VALOR, IVA and the rest change, as far as this class goes, only through their own
	''' typed or s_ property.
	''' </summary>
	Public Overridable Property DESCUENTO As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.DESCUENTO)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.DESCUENTO, Value)
		End Set
	End Property

	''' <summary>
	''' Saved as VarChar(2), the smallest text limit in Parameters. "123" is sent as "12".
	''' </summary>
	Public Overridable Property CODIGORETENCION As String
		Get
			Return MyBase.GetString(ColumnNames.CODIGORETENCION)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.CODIGORETENCION, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal column set only by callers. Like the other amounts, it gets no default from this
	''' class and no check against any other column.
	''' </summary>
	Public Overridable Property RETEFUENTE As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.RETEFUENTE)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.RETEFUENTE, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal column. It is separate from IVA and from ANTICIPO, and no value is copied between
	''' those columns here.
	''' </summary>
	Public Overridable Property ANTICIPOIVA As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.ANTICIPOIVA)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.ANTICIPOIVA, Value)
		End Set
	End Property

	''' <summary>
	''' The Decimal is kept exactly as assigned, with no rounding in this class. The server column's
	''' own scale, which is not declared here, decides what is finally stored.
	''' </summary>
	Public Overridable Property IVA As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.IVA)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.IVA, Value)
		End Set
	End Property

	''' <summary>
	''' Saved as VarChar(3), like TERMINAL and ZONA. A fourth character is dropped when the row is
	''' sent.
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
	''' Int column. NUM_DOC_ESPERA is a separate VarChar(12) column, and nothing in this class keeps
	''' the two in step.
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
	''' Int column with no range set here. A value such as 2 or -1 is stored and saved as given.
	''' </summary>
	Public Overridable Property IMPRESO As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.IMPRESO)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.IMPRESO, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal column with the same handling as RETEFUENTE: set by callers, no link to any other
	''' amount.
	''' </summary>
	Public Overridable Property RETENCIONICA As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.RETENCIONICA)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.RETENCIONICA, Value)
		End Set
	End Property

	''' <summary>
	''' No code in this class fills this DateTime column on its own. Only this property,
	''' s_FECHACREACION and loaded data give it a value.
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
	''' Text column saved as VarChar(8). The ninth character onward is cut when the row is sent.
	''' </summary>
	Public Overridable Property CLAVEUSUARIO As String
		Get
			Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
		End Set
	End Property

	Public Overridable Property TRASLADO_GM As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.TRASLADO_GM)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.TRASLADO_GM, Value)
		End Set
	End Property

	''' <summary>
	''' Saved as VarChar(12), the same length as NUMERO, DOCUMENTO and NUM_DOC_ESPERA. Unlike NUMERO
	''' it is not padded, so "A1" is sent as two characters.
	''' </summary>
	Public Overridable Property PEDIDO As String
		Get
			Return MyBase.GetString(ColumnNames.PEDIDO)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.PEDIDO, Value)
		End Set
	End Property

	''' <summary>
	''' One of the three VarChar(4000) columns. The row holds text of any length, and the limit
	''' applies only to what the save commands send.
	''' </summary>
	Public Overridable Property ORDENCOMPRA As String
		Get
			Return MyBase.GetString(ColumnNames.ORDENCOMPRA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.ORDENCOMPRA, Value)
		End Set
	End Property

	''' <summary>
	''' Saved as VarChar(20), like NIT.
	''' </summary>
	Public Overridable Property ICOTERM As String
		Get
			Return MyBase.GetString(ColumnNames.ICOTERM)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.ICOTERM, Value)
		End Set
	End Property

	''' <summary>
	''' Saved as VarChar(15). PUERTOLLEGADA has the same size, so a value copied between the two is
	''' cut at the same point.
	''' </summary>
	Public Overridable Property PUERTOEMBARQUE As String
		Get
			Return MyBase.GetString(ColumnNames.PUERTOEMBARQUE)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.PUERTOEMBARQUE, Value)
		End Set
	End Property

	Public Overridable Property PUERTOLLEGADA As String
		Get
			Return MyBase.GetString(ColumnNames.PUERTOLLEGADA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.PUERTOLLEGADA, Value)
		End Set
	End Property

	''' <summary>
	''' First of five separate observation columns: OBSERVACIONES, OBSERVACIOND, OBSERVACIONT,
	''' OBSERVACIONC and OBSERVACION. This class copies nothing between them, and each has its own
	''' save limit, from 4000 down to 70 characters.
	''' </summary>
	Public Overridable Property OBSERVACIONES As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONES)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
		End Set
	End Property

	''' <summary>
	''' Saved as VarChar(150). Text set here is not checked against that limit until the save
	''' command sends it.
	''' </summary>
	Public Overridable Property OBSERVACIOND As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIOND)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OBSERVACIOND, Value)
		End Set
	End Property

	''' <summary>
	''' Saved as VarChar(98), the same size as OBSERVACIONC.
	''' </summary>
	Public Overridable Property OBSERVACIONT As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONT)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OBSERVACIONT, Value)
		End Set
	End Property

	''' <summary>
	''' Saved as VarChar(98), like OBSERVACIONT. The two are still separate columns with separate
	''' parameters.
	''' </summary>
	Public Overridable Property OBSERVACIONC As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONC)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OBSERVACIONC, Value)
		End Set
	End Property

	''' <summary>
	''' Shortest of the observation columns. A 75-character value is kept in the row and sent as its
	''' first 70 characters.
	''' </summary>
	Public Overridable Property OBSERVACION As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACION)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OBSERVACION, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal column. PESONETO and PESOBRUTO are independent, and no check here requires one to be
	''' at least the other.
	''' </summary>
	Public Overridable Property PESONETO As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PESONETO)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PESONETO, Value)
		End Set
	End Property

	Public Overridable Property PESOBRUTO As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PESOBRUTO)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PESOBRUTO, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal rather than Integer, so a fractional count such as 2.5 is accepted and saved.
	''' </summary>
	Public Overridable Property TOTALBULTOS As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.TOTALBULTOS)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.TOTALBULTOS, Value)
		End Set
	End Property

	''' <summary>
	''' Int column with the same Integer accessors as ANULADO. Null is reached through s_ORIGINARIA.
	''' </summary>
	Public Overridable Property ORIGINARIA As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.ORIGINARIA)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.ORIGINARIA, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal, not Integer, so a value such as 30.5 is accepted and saved as given.
	''' </summary>
	Public Overridable Property PLAZO As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PLAZO)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PLAZO, Value)
		End Set
	End Property

	''' <summary>
	''' The Decimal is kept exactly as assigned. No rounding or scaling happens in this class before
	''' the save command sends it.
	''' </summary>
	Public Overridable Property TASACAMBIO As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.TASACAMBIO)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.TASACAMBIO, Value)
		End Set
	End Property

	''' <summary>
	''' Text column saved as VarChar(50). A 60-character value is sent as its first 50 characters.
	''' </summary>
	Public Overridable Property REMISION As String
		Get
			Return MyBase.GetString(ColumnNames.REMISION)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.REMISION, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal column separate from ANTICIPOIVA. This class sets no link between the two.
	''' </summary>
	Public Overridable Property ANTICIPO As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.ANTICIPO)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.ANTICIPO, Value)
		End Set
	End Property

	''' <summary>
	''' Int column. Like the other six Integer columns, it has no range check here.
	''' </summary>
	Public Overridable Property CPAGO As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.CPAGO)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.CPAGO, Value)
		End Set
	End Property

	''' <summary>
	''' Saved as VarChar(30). A 35-character value is sent as its first 30 characters.
	''' </summary>
	Public Overridable Property DIRECCIONENTREGA As String
		Get
			Return MyBase.GetString(ColumnNames.DIRECCIONENTREGA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.DIRECCIONENTREGA, Value)
		End Set
	End Property

	''' <summary>
	''' Int column. Null is reached only through s_SERIALES, because Integer is a value type.
	''' </summary>
	Public Overridable Property SERIALES As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.SERIALES)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.SERIALES, Value)
		End Set
	End Property

	''' <summary>
	''' Saved as VarChar(12), like PEDIDO, so short values are sent without padding.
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
	''' Saved as VarChar(12). It is unrelated in this class to the Int column ESPERA.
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
	''' Saved as VarChar(3), like TERMINAL and BODEGA.
	''' </summary>
	Public Overridable Property ZONA As String
		Get
			Return MyBase.GetString(ColumnNames.ZONA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.ZONA, Value)
		End Set
	End Property

	''' <summary>
	''' Third VarChar(4000) column, alongside ORDENCOMPRA and OBSERVACIONES.
	''' </summary>
	Public Overridable Property ORDENPRODUCCION As String
		Get
			Return MyBase.GetString(ColumnNames.ORDENPRODUCCION)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.ORDENPRODUCCION, Value)
		End Set
	End Property

	''' <summary>
	''' Last of the 47 columns. ColumnNames, PropertyNames, StringPropertyNames, CreateParameters
	''' and both reset methods list the columns in this same order, so a missing entry shows up when
	''' the lists are compared side by side.
	''' </summary>
	Public Overridable Property FLETE As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.FLETE)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.FLETE, Value)
		End Set
	End Property

#End Region

#Region "String Properties"

	''' <summary>
	''' Text view of NUMERO. It maps null to "" on read and "" (or Nothing) to null on write. The s_
	''' properties below repeat this pattern for each column.
	''' </summary>
	Public Overridable Property s_NUMERO As String
		Get
			' Null reads back as "", and so does a column that holds an empty string. Writing that
			' value back through this property therefore stores null, not "". Every s_ property
			' below follows this same rule.
			If MyBase.IsColumnNull(ColumnNames.NUMERO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.NUMERO)
			End If
		End Get
		Set(ByVal Value As String)
			' VB string comparison treats Nothing as equal to String.Empty, so assigning either ""
			' or Nothing sets the column to null.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.NUMERO)
			Else
				' The parsed value is assigned through the Overridable typed property, so an
				' override of NUMERO in a subclass also runs for writes made through s_NUMERO.
				Me.NUMERO = MyBase.SetStringAsString(ColumnNames.NUMERO, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' For a String column the s_ form differs from the typed one in the empty-text rule. s_MES =
	''' "" stores null, while MES = "" hands the empty string to SetString.
	''' </summary>
	Public Overridable Property s_MES As String
		Get
			If MyBase.IsColumnNull(ColumnNames.MES) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.MES)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.MES)
			Else
				Me.MES = MyBase.SetStringAsString(ColumnNames.MES, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_ANULADO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.ANULADO) Then
				Return String.Empty
			Else
				' GetIntegerAsString gives the text form of the stored Integer. Writing that text
				' back through this property parses it again with SetIntegerAsString and stores
				' the result through ANULADO.
				Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.ANULADO)
			Else
				' Example: s_ANULADO = "1" stores 1 through ANULADO, and s_ANULADO = "" stores
				' null. Reading a null ANULADO through s_ANULADO gives "", while the Integer
				' property cannot express null at all.
				Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_FECHA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.FECHA) Then
				Return String.Empty
			Else
				' The text comes from GetDateTimeAsString in the base class. SetDateTimeAsString
				' has to accept that same text, or reading a date and writing it straight back
				' would not keep the value.
				Return MyBase.GetDateTimeAsString(ColumnNames.FECHA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.FECHA)
			Else
				' Text that is not empty is turned into a DateTime by SetDateTimeAsString before
				' it reaches FECHA. An empty value never reaches it and becomes null instead.
				Me.FECHA = MyBase.SetDateTimeAsString(ColumnNames.FECHA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_NIT As String
		Get
			If MyBase.IsColumnNull(ColumnNames.NIT) Then
				Return String.Empty
			Else
				' The text is returned as the base class gives it. An NIT that holds "" in the row
				' reads back the same as a null one.
				Return MyBase.GetStringAsString(ColumnNames.NIT)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.NIT)
			Else
				Me.NIT = MyBase.SetStringAsString(ColumnNames.NIT, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Uses the same DateTime conversion pair as s_FECHA, on the VENCIMIENTO column.
	''' </summary>
	Public Overridable Property s_VENCIMIENTO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.VENCIMIENTO) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.VENCIMIENTO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.VENCIMIENTO)
			Else
				Me.VENCIMIENTO = MyBase.SetDateTimeAsString(ColumnNames.VENCIMIENTO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_VENDEDOR As String
		Get
			If MyBase.IsColumnNull(ColumnNames.VENDEDOR) Then
				Return String.Empty
			Else
				' Text view of a VarChar(4) column. The text is not cut here, only when saved.
				Return MyBase.GetStringAsString(ColumnNames.VENDEDOR)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.VENDEDOR)
			Else
				Me.VENDEDOR = MyBase.SetStringAsString(ColumnNames.VENDEDOR, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_TERMINAL As String
		Get
			If MyBase.IsColumnNull(ColumnNames.TERMINAL) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.TERMINAL)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.TERMINAL)
			Else
				Me.TERMINAL = MyBase.SetStringAsString(ColumnNames.TERMINAL, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Decimal parsed from text by SetDecimalAsString. "" and Nothing store null, as in every s_
	''' property.
	''' </summary>
	Public Overridable Property s_VALOR As String
		Get
			' A null column gives "", while a stored 0 gives the text form of zero, so an empty
			' field and a zero amount stay distinct.
			If MyBase.IsColumnNull(ColumnNames.VALOR) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.VALOR)
			End If
		End Get
		Set(ByVal Value As String)
			' Example: s_VALOR = "" clears VALOR to null, and s_VALOR = "0" stores zero through
			' the typed VALOR property.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.VALOR)
			Else
				Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_DESCUENTO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.DESCUENTO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.DESCUENTO)
			Else
				Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CODIGORETENCION As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CODIGORETENCION) Then
				Return String.Empty
			Else
				' Text view of the VarChar(2) column. A three-character value set here is cut to
				' two only when sent.
				Return MyBase.GetStringAsString(ColumnNames.CODIGORETENCION)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CODIGORETENCION)
			Else
				Me.CODIGORETENCION = MyBase.SetStringAsString(ColumnNames.CODIGORETENCION, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_RETEFUENTE As String
		Get
			If MyBase.IsColumnNull(ColumnNames.RETEFUENTE) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.RETEFUENTE)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.RETEFUENTE)
			Else
				' The Decimal from SetDecimalAsString is stored through RETEFUENTE, so an override
				' of RETEFUENTE in a subclass also sees writes made as text.
				Me.RETEFUENTE = MyBase.SetDecimalAsString(ColumnNames.RETEFUENTE, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_ANTICIPOIVA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.ANTICIPOIVA) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.ANTICIPOIVA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.ANTICIPOIVA)
			Else
				Me.ANTICIPOIVA = MyBase.SetDecimalAsString(ColumnNames.ANTICIPOIVA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_IVA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.IVA) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.IVA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.IVA)
			Else
				' Parsed by SetDecimalAsString like the other Decimal s_ properties, then stored
				' through IVA.
				Me.IVA = MyBase.SetDecimalAsString(ColumnNames.IVA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_BODEGA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.BODEGA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.BODEGA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.BODEGA)
			Else
				Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Integer conversion, as in s_ANULADO.
	''' </summary>
	Public Overridable Property s_ESPERA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.ESPERA) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.ESPERA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.ESPERA)
			Else
				Me.ESPERA = MyBase.SetIntegerAsString(ColumnNames.ESPERA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_IMPRESO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.IMPRESO) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.IMPRESO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.IMPRESO)
			Else
				Me.IMPRESO = MyBase.SetIntegerAsString(ColumnNames.IMPRESO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_RETENCIONICA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.RETENCIONICA) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.RETENCIONICA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.RETENCIONICA)
			Else
				Me.RETENCIONICA = MyBase.SetDecimalAsString(ColumnNames.RETENCIONICA, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Assigning "" is the only way in this class to set FECHACREACION back to null, because the
	''' typed property is a DateTime.
	''' </summary>
	Public Overridable Property s_FECHACREACION As String
		Get
			If MyBase.IsColumnNull(ColumnNames.FECHACREACION) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.FECHACREACION)
			Else
				Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CLAVEUSUARIO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CLAVEUSUARIO)
			Else
				Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_TRASLADO_GM As String
		Get
			If MyBase.IsColumnNull(ColumnNames.TRASLADO_GM) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_GM)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.TRASLADO_GM)
			Else
				' The Integer parsed from the text is stored through TRASLADO_GM. "" never reaches
				' the parser and becomes null instead.
				Me.TRASLADO_GM = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_GM, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PEDIDO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PEDIDO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.PEDIDO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PEDIDO)
			Else
				Me.PEDIDO = MyBase.SetStringAsString(ColumnNames.PEDIDO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_ORDENCOMPRA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.ORDENCOMPRA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.ORDENCOMPRA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.ORDENCOMPRA)
			Else
				Me.ORDENCOMPRA = MyBase.SetStringAsString(ColumnNames.ORDENCOMPRA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_ICOTERM As String
		Get
			If MyBase.IsColumnNull(ColumnNames.ICOTERM) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.ICOTERM)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.ICOTERM)
			Else
				Me.ICOTERM = MyBase.SetStringAsString(ColumnNames.ICOTERM, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PUERTOEMBARQUE As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PUERTOEMBARQUE) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.PUERTOEMBARQUE)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PUERTOEMBARQUE)
			Else
				Me.PUERTOEMBARQUE = MyBase.SetStringAsString(ColumnNames.PUERTOEMBARQUE, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PUERTOLLEGADA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PUERTOLLEGADA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.PUERTOLLEGADA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PUERTOLLEGADA)
			Else
				Me.PUERTOLLEGADA = MyBase.SetStringAsString(ColumnNames.PUERTOLLEGADA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONES As String
		Get
			If MyBase.IsColumnNull(ColumnNames.OBSERVACIONES) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.OBSERVACIONES)
			Else
				Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIOND As String
		Get
			If MyBase.IsColumnNull(ColumnNames.OBSERVACIOND) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIOND)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.OBSERVACIOND)
			Else
				Me.OBSERVACIOND = MyBase.SetStringAsString(ColumnNames.OBSERVACIOND, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONT As String
		Get
			If MyBase.IsColumnNull(ColumnNames.OBSERVACIONT) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONT)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.OBSERVACIONT)
			Else
				Me.OBSERVACIONT = MyBase.SetStringAsString(ColumnNames.OBSERVACIONT, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONC As String
		Get
			If MyBase.IsColumnNull(ColumnNames.OBSERVACIONC) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONC)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.OBSERVACIONC)
			Else
				Me.OBSERVACIONC = MyBase.SetStringAsString(ColumnNames.OBSERVACIONC, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACION As String
		Get
			If MyBase.IsColumnNull(ColumnNames.OBSERVACION) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACION)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.OBSERVACION)
			Else
				Me.OBSERVACION = MyBase.SetStringAsString(ColumnNames.OBSERVACION, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Only an exact empty string or Nothing becomes null. " " (a single space) is not equal to "",
	''' so it goes to SetDecimalAsString, and what that parser does with it is left to the base
	''' class.
	''' </summary>
	Public Overridable Property s_PESONETO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PESONETO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PESONETO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PESONETO)
			Else
				Me.PESONETO = MyBase.SetDecimalAsString(ColumnNames.PESONETO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PESOBRUTO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PESOBRUTO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PESOBRUTO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PESOBRUTO)
			Else
				Me.PESOBRUTO = MyBase.SetDecimalAsString(ColumnNames.PESOBRUTO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_TOTALBULTOS As String
		Get
			If MyBase.IsColumnNull(ColumnNames.TOTALBULTOS) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.TOTALBULTOS)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.TOTALBULTOS)
			Else
				Me.TOTALBULTOS = MyBase.SetDecimalAsString(ColumnNames.TOTALBULTOS, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_ORIGINARIA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.ORIGINARIA) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.ORIGINARIA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.ORIGINARIA)
			Else
				' Integer conversion as in s_ANULADO. Null is stored only for "" or Nothing.
				Me.ORIGINARIA = MyBase.SetIntegerAsString(ColumnNames.ORIGINARIA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PLAZO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PLAZO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PLAZO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PLAZO)
			Else
				Me.PLAZO = MyBase.SetDecimalAsString(ColumnNames.PLAZO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_TASACAMBIO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.TASACAMBIO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.TASACAMBIO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.TASACAMBIO)
			Else
				' The text is parsed to Decimal before it reaches TASACAMBIO. No scale is imposed
				' here.
				Me.TASACAMBIO = MyBase.SetDecimalAsString(ColumnNames.TASACAMBIO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_REMISION As String
		Get
			If MyBase.IsColumnNull(ColumnNames.REMISION) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.REMISION)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.REMISION)
			Else
				Me.REMISION = MyBase.SetStringAsString(ColumnNames.REMISION, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_ANTICIPO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.ANTICIPO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.ANTICIPO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.ANTICIPO)
			Else
				Me.ANTICIPO = MyBase.SetDecimalAsString(ColumnNames.ANTICIPO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CPAGO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CPAGO) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.CPAGO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CPAGO)
			Else
				' Integer conversion for CPAGO. "" and Nothing store null, and any other text is
				' parsed.
				Me.CPAGO = MyBase.SetIntegerAsString(ColumnNames.CPAGO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_DIRECCIONENTREGA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.DIRECCIONENTREGA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.DIRECCIONENTREGA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.DIRECCIONENTREGA)
			Else
				Me.DIRECCIONENTREGA = MyBase.SetStringAsString(ColumnNames.DIRECCIONENTREGA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_SERIALES As String
		Get
			If MyBase.IsColumnNull(ColumnNames.SERIALES) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.SERIALES)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.SERIALES)
			Else
				' Same Integer conversion as s_ANULADO, on the SERIALES column.
				Me.SERIALES = MyBase.SetIntegerAsString(ColumnNames.SERIALES, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_DOCUMENTO As String
		Get
			If MyBase.IsColumnNull(ColumnNames.DOCUMENTO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.DOCUMENTO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.DOCUMENTO)
			Else
				Me.DOCUMENTO = MyBase.SetStringAsString(ColumnNames.DOCUMENTO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_NUM_DOC_ESPERA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.NUM_DOC_ESPERA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.NUM_DOC_ESPERA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
			Else
				Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_ZONA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.ZONA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.ZONA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.ZONA)
			Else
				Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_ORDENPRODUCCION As String
		Get
			If MyBase.IsColumnNull(ColumnNames.ORDENPRODUCCION) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.ORDENPRODUCCION)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.ORDENPRODUCCION)
			Else
				Me.ORDENPRODUCCION = MyBase.SetStringAsString(ColumnNames.ORDENPRODUCCION, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Last s_ property. Its name is also held as text in StringPropertyNames.FLETE.
	''' </summary>
	Public Overridable Property s_FLETE As String
		Get
			If MyBase.IsColumnNull(ColumnNames.FLETE) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.FLETE)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.FLETE)
			Else
				Me.FLETE = MyBase.SetDecimalAsString(ColumnNames.FLETE, Value)
			End If
		End Set
	End Property

#End Region

	''' <summary>
	''' Built on first read and bound to this entity. FlushData sets it back to Nothing, so a later
	''' read starts with no cached conditions.
	''' </summary>
	Public ReadOnly Property Where() As WhereClause
		Get
			' Created on first read and bound to Me, so conditions added through it go to this
			' entity's Query and to no other entity's.
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If
			Return _whereClause
		End Get
	End Property

	''' <summary>
	''' Built on first read and bound to this entity. FlushData sets it back to Nothing.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			' Same lazy creation as Where. The aggregate clause is bound to this entity's Query.
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If
			Return _aggregateClause
		End Get
	End Property

	''' <summary>
	''' An override the base class calls to get the insert command. Each call builds a new
	''' SqlCommand, and no connection or transaction is set on it here.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		' With StoredProcedure, CommandText holds only the procedure name, and SqlClient passes
		' the parameters to it by name. Their order here therefore need not match the order in
		' which the procedure declares them.
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASNInsert]"
		' Insert and update share one parameter list, so proc_TBLFACTURASNInsert and
		' proc_TBLFACTURASNUpdate must both accept all 47 parameters under these names.
		CreateParameters(cmd)
		Return cmd
	End Function

	''' <summary>
	''' Built the same way as the insert command. Only CommandText differs, and both share the
	''' parameter list from CreateParameters.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASNUpdate]"
		' The key is bound to the row's current version, so after NUMERO is edited on a loaded row
		' the update procedure receives the new number, not the one the row was loaded with.
		CreateParameters(cmd)
		Return cmd
	End Function

	''' <summary>
	''' Builds the delete command with a single parameter, anew on each call like the other two
	''' commands.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASNDelete]"
		' Delete passes only the key. proc_TBLFACTURASNDelete must therefore identify the row by
		' NUMERO alone.
		Dim p As SqlParameter = cmd.Parameters.Add(_TBLFACTURASN.Parameters.NUMERO)
		' SourceColumn ties the parameter to each row's NUMERO column when the adapter runs the
		' delete.
		p.SourceColumn = ColumnNames.NUMERO
		p.SourceVersion = DataRowVersion.Current
		Return cmd
	End Function

	''' <summary>
	''' Adds one parameter per column. SourceColumn tells the data adapter which column of the row
	''' supplies each value when rows are saved. A column added to the table needs a line here, a
	''' Parameters entry, a ColumnNames entry and matching stored procedure parameters.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
		' Each read of a Parameters property yields a new SqlParameter, so the insert and update
		' commands each get their own 47 objects and none is shared.
		Dim p As SqlParameter = cmd.Parameters.Add(_TBLFACTURASN.Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		' Current version: the value as edited, not as loaded.
		p.SourceVersion = DataRowVersion.Current
		' Each column repeats the same three steps. A parameter left without a SourceColumn would
		' not be filled from the row.
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.MES)
		p.SourceColumn = ColumnNames.MES
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.ANULADO)
		p.SourceColumn = ColumnNames.ANULADO
		p.SourceVersion = DataRowVersion.Current
		' DateTime parameter. The row's FECHA is sent as it stands, or as a database null when the
		' column is null.
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.FECHA)
		p.SourceColumn = ColumnNames.FECHA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.NIT)
		p.SourceColumn = ColumnNames.NIT
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.VENCIMIENTO)
		p.SourceColumn = ColumnNames.VENCIMIENTO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.VENDEDOR)
		p.SourceColumn = ColumnNames.VENDEDOR
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.TERMINAL)
		p.SourceColumn = ColumnNames.TERMINAL
		p.SourceVersion = DataRowVersion.Current
		' Decimal parameters take each value's own precision and scale, so two rows can send VALOR
		' with different scales.
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.VALOR)
		p.SourceColumn = ColumnNames.VALOR
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.DESCUENTO)
		p.SourceColumn = ColumnNames.DESCUENTO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.CODIGORETENCION)
		p.SourceColumn = ColumnNames.CODIGORETENCION
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.RETEFUENTE)
		p.SourceColumn = ColumnNames.RETEFUENTE
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.ANTICIPOIVA)
		p.SourceColumn = ColumnNames.ANTICIPOIVA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.IVA)
		p.SourceColumn = ColumnNames.IVA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.ESPERA)
		p.SourceColumn = ColumnNames.ESPERA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.IMPRESO)
		p.SourceColumn = ColumnNames.IMPRESO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.RETENCIONICA)
		p.SourceColumn = ColumnNames.RETENCIONICA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.TRASLADO_GM)
		p.SourceColumn = ColumnNames.TRASLADO_GM
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.PEDIDO)
		p.SourceColumn = ColumnNames.PEDIDO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.ORDENCOMPRA)
		p.SourceColumn = ColumnNames.ORDENCOMPRA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.ICOTERM)
		p.SourceColumn = ColumnNames.ICOTERM
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.PUERTOEMBARQUE)
		p.SourceColumn = ColumnNames.PUERTOEMBARQUE
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.PUERTOLLEGADA)
		p.SourceColumn = ColumnNames.PUERTOLLEGADA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.OBSERVACIOND)
		p.SourceColumn = ColumnNames.OBSERVACIOND
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.OBSERVACIONT)
		p.SourceColumn = ColumnNames.OBSERVACIONT
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.OBSERVACIONC)
		p.SourceColumn = ColumnNames.OBSERVACIONC
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.OBSERVACION)
		p.SourceColumn = ColumnNames.OBSERVACION
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.PESONETO)
		p.SourceColumn = ColumnNames.PESONETO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.PESOBRUTO)
		p.SourceColumn = ColumnNames.PESOBRUTO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.TOTALBULTOS)
		p.SourceColumn = ColumnNames.TOTALBULTOS
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.ORIGINARIA)
		p.SourceColumn = ColumnNames.ORIGINARIA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.PLAZO)
		p.SourceColumn = ColumnNames.PLAZO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.TASACAMBIO)
		p.SourceColumn = ColumnNames.TASACAMBIO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.REMISION)
		p.SourceColumn = ColumnNames.REMISION
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.ANTICIPO)
		p.SourceColumn = ColumnNames.ANTICIPO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.CPAGO)
		p.SourceColumn = ColumnNames.CPAGO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.DIRECCIONENTREGA)
		p.SourceColumn = ColumnNames.DIRECCIONENTREGA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.SERIALES)
		p.SourceColumn = ColumnNames.SERIALES
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.DOCUMENTO)
		p.SourceColumn = ColumnNames.DOCUMENTO
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.ORDENPRODUCCION)
		p.SourceColumn = ColumnNames.ORDENPRODUCCION
		p.SourceVersion = DataRowVersion.Current
		' Last parameter. Removing a column from the table means removing its entry here as well.
		' Otherwise SqlClient would pass the procedures a parameter they do not declare, which SQL
		' Server rejects.
		p = cmd.Parameters.Add(_TBLFACTURASN.Parameters.FLETE)
		p.SourceColumn = ColumnNames.FLETE
		p.SourceVersion = DataRowVersion.Current
	End Sub

	''' <summary>
	''' Nothing until Where or Aggregate is first read.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
	Private _aggregateClause As AggregateClause = Nothing

#Region "Where Clause"
    ''' <summary>
    ''' Holds at most one cached condition per column. The TearOff property adds more conditions on
    ''' the same column.
    ''' </summary>
    Public Class WhereClause

		#Region "WhereParameter TearOff's"
        ''' <summary>
        ''' Not cached: every property read adds a new condition to the entity's query.
        ''' </summary>
        Public class TearOffWhereParameter

            ''' <summary>
            ''' Keeps only the clause. The entity and its Query are reached through the clause on
            ''' every property read.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
		
	
            Public ReadOnly Property NUMERO() As WhereParameter
                Get
                    ' Every read of a TearOff property builds a new WhereParameter and hands it to
                    ' the entity's Query. Reading the same column twice therefore gives two
                    ' separate conditions on that column, for example a lower and an upper bound
                    ' on FECHA. The plain properties of WhereClause cannot do this, because they
                    ' cache one parameter per column.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO)
                    ' The nested class reaches the clause's private _entity field directly, which
                    ' VB allows for nested types.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property MES() As WhereParameter
                Get
                    ' Same steps as NUMERO: build a parameter for the column, add it to the Query,
                    ' and return it for the caller to configure.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.MES, Parameters.MES)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ANULADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FECHA() As WhereParameter
                Get
                    ' Each read here is a separate condition. A range on FECHA therefore takes two
                    ' reads, one per bound.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHA, Parameters.FECHA)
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

            Public ReadOnly Property VENCIMIENTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.VENCIMIENTO, Parameters.VENCIMIENTO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property VENDEDOR() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.VENDEDOR, Parameters.VENDEDOR)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TERMINAL() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TERMINAL, Parameters.TERMINAL)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property VALOR() As WhereParameter
                Get
                    ' Built from Parameters.VALOR, so the condition carries the same Decimal
                    ' SqlDbType that the save commands use for VALOR.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DESCUENTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CODIGORETENCION() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGORETENCION, Parameters.CODIGORETENCION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property RETEFUENTE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.RETEFUENTE, Parameters.RETEFUENTE)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ANTICIPOIVA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ANTICIPOIVA, Parameters.ANTICIPOIVA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property IVA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.IVA, Parameters.IVA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property BODEGA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ESPERA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ESPERA, Parameters.ESPERA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property IMPRESO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.IMPRESO, Parameters.IMPRESO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property RETENCIONICA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.RETENCIONICA, Parameters.RETENCIONICA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FECHACREACION() As WhereParameter
                Get
                    ' Same shape as the other TearOff properties, on the FECHACREACION column.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TRASLADO_GM() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_GM, Parameters.TRASLADO_GM)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PEDIDO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PEDIDO, Parameters.PEDIDO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ORDENCOMPRA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ORDENCOMPRA, Parameters.ORDENCOMPRA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ICOTERM() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ICOTERM, Parameters.ICOTERM)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PUERTOEMBARQUE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PUERTOEMBARQUE, Parameters.PUERTOEMBARQUE)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PUERTOLLEGADA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PUERTOLLEGADA, Parameters.PUERTOLLEGADA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIONES() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIOND() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIOND, Parameters.OBSERVACIOND)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIONT() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONT, Parameters.OBSERVACIONT)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIONC() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONC, Parameters.OBSERVACIONC)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACION() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACION, Parameters.OBSERVACION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PESONETO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PESONETO, Parameters.PESONETO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PESOBRUTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PESOBRUTO, Parameters.PESOBRUTO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TOTALBULTOS() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TOTALBULTOS, Parameters.TOTALBULTOS)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ORIGINARIA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ORIGINARIA, Parameters.ORIGINARIA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PLAZO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PLAZO, Parameters.PLAZO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TASACAMBIO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property REMISION() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.REMISION, Parameters.REMISION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ANTICIPO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ANTICIPO, Parameters.ANTICIPO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CPAGO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CPAGO, Parameters.CPAGO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DIRECCIONENTREGA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DIRECCIONENTREGA, Parameters.DIRECCIONENTREGA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property SERIALES() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.SERIALES, Parameters.SERIALES)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DOCUMENTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ZONA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ORDENPRODUCCION() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ORDENPRODUCCION, Parameters.ORDENPRODUCCION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FLETE() As WhereParameter
                Get
                    ' Last TearOff property. Each column has one property here, one cached
                    ' property in WhereClause and one cache field.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FLETE, Parameters.FLETE)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' The clause whose entity receives the conditions. It is set once in the constructor.
            ''' </summary>
            Private _clause as WhereClause
        End Class
		#End Region	

		Public ReadOnly Property NUMERO() As WhereParameter 
			Get
				' The first read takes a parameter from TearOff, which also hands it to the query.
				' Later reads return that same object and add nothing, so setting it again
				' overwrites the single condition on NUMERO. After WhereClauseReset or FlushData
				' the cache is empty, and the next read adds a new parameter.
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
			End Get
		End Property

		Public ReadOnly Property MES() As WhereParameter 
			Get
				' Example: reading Where.MES three times adds one condition on MES, while reading
				' Where.TearOff.MES three times adds three.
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

		Public ReadOnly Property FECHA() As WhereParameter 
			Get
				If _FECHA_W Is Nothing Then
					_FECHA_W = TearOff.FECHA
				End If
				Return _FECHA_W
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

		Public ReadOnly Property VENCIMIENTO() As WhereParameter 
			Get
				If _VENCIMIENTO_W Is Nothing Then
					_VENCIMIENTO_W = TearOff.VENCIMIENTO
				End If
				Return _VENCIMIENTO_W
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

		Public ReadOnly Property TERMINAL() As WhereParameter 
			Get
				If _TERMINAL_W Is Nothing Then
					_TERMINAL_W = TearOff.TERMINAL
				End If
				Return _TERMINAL_W
			End Get
		End Property

		Public ReadOnly Property VALOR() As WhereParameter 
			Get
				' The cache is filled from TearOff, so the parameter is already in the Query
				' before it is first returned.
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

		Public ReadOnly Property IVA() As WhereParameter 
			Get
				If _IVA_W Is Nothing Then
					_IVA_W = TearOff.IVA
				End If
				Return _IVA_W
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

		Public ReadOnly Property IMPRESO() As WhereParameter 
			Get
				If _IMPRESO_W Is Nothing Then
					_IMPRESO_W = TearOff.IMPRESO
				End If
				Return _IMPRESO_W
			End Get
		End Property

		Public ReadOnly Property RETENCIONICA() As WhereParameter 
			Get
				If _RETENCIONICA_W Is Nothing Then
					' Same cache rule as NUMERO, on RETENCIONICA.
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

		Public ReadOnly Property TRASLADO_GM() As WhereParameter 
			Get
				If _TRASLADO_GM_W Is Nothing Then
					_TRASLADO_GM_W = TearOff.TRASLADO_GM
				End If
				Return _TRASLADO_GM_W
			End Get
		End Property

		Public ReadOnly Property PEDIDO() As WhereParameter 
			Get
				If _PEDIDO_W Is Nothing Then
					_PEDIDO_W = TearOff.PEDIDO
				End If
				Return _PEDIDO_W
			End Get
		End Property

		Public ReadOnly Property ORDENCOMPRA() As WhereParameter 
			Get
				If _ORDENCOMPRA_W Is Nothing Then
					_ORDENCOMPRA_W = TearOff.ORDENCOMPRA
				End If
				Return _ORDENCOMPRA_W
			End Get
		End Property

		Public ReadOnly Property ICOTERM() As WhereParameter 
			Get
				If _ICOTERM_W Is Nothing Then
					_ICOTERM_W = TearOff.ICOTERM
				End If
				Return _ICOTERM_W
			End Get
		End Property

		Public ReadOnly Property PUERTOEMBARQUE() As WhereParameter 
			Get
				If _PUERTOEMBARQUE_W Is Nothing Then
					_PUERTOEMBARQUE_W = TearOff.PUERTOEMBARQUE
				End If
				Return _PUERTOEMBARQUE_W
			End Get
		End Property

		Public ReadOnly Property PUERTOLLEGADA() As WhereParameter 
			Get
				If _PUERTOLLEGADA_W Is Nothing Then
					_PUERTOLLEGADA_W = TearOff.PUERTOLLEGADA
				End If
				Return _PUERTOLLEGADA_W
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

		Public ReadOnly Property OBSERVACIOND() As WhereParameter 
			Get
				If _OBSERVACIOND_W Is Nothing Then
					_OBSERVACIOND_W = TearOff.OBSERVACIOND
				End If
				Return _OBSERVACIOND_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONT() As WhereParameter 
			Get
				If _OBSERVACIONT_W Is Nothing Then
					_OBSERVACIONT_W = TearOff.OBSERVACIONT
				End If
				Return _OBSERVACIONT_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONC() As WhereParameter 
			Get
				If _OBSERVACIONC_W Is Nothing Then
					_OBSERVACIONC_W = TearOff.OBSERVACIONC
				End If
				Return _OBSERVACIONC_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACION() As WhereParameter 
			Get
				If _OBSERVACION_W Is Nothing Then
					_OBSERVACION_W = TearOff.OBSERVACION
				End If
				Return _OBSERVACION_W
			End Get
		End Property

		Public ReadOnly Property PESONETO() As WhereParameter 
			Get
				If _PESONETO_W Is Nothing Then
					_PESONETO_W = TearOff.PESONETO
				End If
				Return _PESONETO_W
			End Get
		End Property

		Public ReadOnly Property PESOBRUTO() As WhereParameter 
			Get
				If _PESOBRUTO_W Is Nothing Then
					_PESOBRUTO_W = TearOff.PESOBRUTO
				End If
				Return _PESOBRUTO_W
			End Get
		End Property

		Public ReadOnly Property TOTALBULTOS() As WhereParameter 
			Get
				If _TOTALBULTOS_W Is Nothing Then
					_TOTALBULTOS_W = TearOff.TOTALBULTOS
				End If
				Return _TOTALBULTOS_W
			End Get
		End Property

		Public ReadOnly Property ORIGINARIA() As WhereParameter 
			Get
				If _ORIGINARIA_W Is Nothing Then
					_ORIGINARIA_W = TearOff.ORIGINARIA
				End If
				Return _ORIGINARIA_W
			End Get
		End Property

		Public ReadOnly Property PLAZO() As WhereParameter 
			Get
				If _PLAZO_W Is Nothing Then
					_PLAZO_W = TearOff.PLAZO
				End If
				Return _PLAZO_W
			End Get
		End Property

		Public ReadOnly Property TASACAMBIO() As WhereParameter 
			Get
				If _TASACAMBIO_W Is Nothing Then
					_TASACAMBIO_W = TearOff.TASACAMBIO
				End If
				Return _TASACAMBIO_W
			End Get
		End Property

		Public ReadOnly Property REMISION() As WhereParameter 
			Get
				If _REMISION_W Is Nothing Then
					_REMISION_W = TearOff.REMISION
				End If
				Return _REMISION_W
			End Get
		End Property

		Public ReadOnly Property ANTICIPO() As WhereParameter 
			Get
				If _ANTICIPO_W Is Nothing Then
					_ANTICIPO_W = TearOff.ANTICIPO
				End If
				Return _ANTICIPO_W
			End Get
		End Property

		Public ReadOnly Property CPAGO() As WhereParameter 
			Get
				If _CPAGO_W Is Nothing Then
					_CPAGO_W = TearOff.CPAGO
				End If
				Return _CPAGO_W
			End Get
		End Property

		Public ReadOnly Property DIRECCIONENTREGA() As WhereParameter 
			Get
				If _DIRECCIONENTREGA_W Is Nothing Then
					_DIRECCIONENTREGA_W = TearOff.DIRECCIONENTREGA
				End If
				Return _DIRECCIONENTREGA_W
			End Get
		End Property

		Public ReadOnly Property SERIALES() As WhereParameter 
			Get
				If _SERIALES_W Is Nothing Then
					_SERIALES_W = TearOff.SERIALES
				End If
				Return _SERIALES_W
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

		Public ReadOnly Property ZONA() As WhereParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		Public ReadOnly Property ORDENPRODUCCION() As WhereParameter 
			Get
				If _ORDENPRODUCCION_W Is Nothing Then
					_ORDENPRODUCCION_W = TearOff.ORDENPRODUCCION
				End If
				Return _ORDENPRODUCCION_W
			End Get
		End Property

		Public ReadOnly Property FLETE() As WhereParameter 
			Get
				If _FLETE_W Is Nothing Then
					' Last cached property. It follows the same rule as the others: filled once,
					' cleared by WhereClauseReset.
					_FLETE_W = TearOff.FLETE
				End If
				Return _FLETE_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. Nothing means no condition on that column has been added
		''' since the last reset.
		''' </summary>
		Private _NUMERO_W As WhereParameter = Nothing
		''' <summary>
		''' Each cache field is set only by its own property and cleared only by WhereClauseReset.
		''' FlushData discards the whole clause rather than clearing these fields.
		''' </summary>
		Private _MES_W As WhereParameter = Nothing
		Private _ANULADO_W As WhereParameter = Nothing
		Private _FECHA_W As WhereParameter = Nothing
		Private _NIT_W As WhereParameter = Nothing
		Private _VENCIMIENTO_W As WhereParameter = Nothing
		Private _VENDEDOR_W As WhereParameter = Nothing
		Private _TERMINAL_W As WhereParameter = Nothing
		Private _VALOR_W As WhereParameter = Nothing
		Private _DESCUENTO_W As WhereParameter = Nothing
		Private _CODIGORETENCION_W As WhereParameter = Nothing
		Private _RETEFUENTE_W As WhereParameter = Nothing
		Private _ANTICIPOIVA_W As WhereParameter = Nothing
		Private _IVA_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing
		Private _ESPERA_W As WhereParameter = Nothing
		Private _IMPRESO_W As WhereParameter = Nothing
		Private _RETENCIONICA_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_GM_W As WhereParameter = Nothing
		Private _PEDIDO_W As WhereParameter = Nothing
		Private _ORDENCOMPRA_W As WhereParameter = Nothing
		Private _ICOTERM_W As WhereParameter = Nothing
		Private _PUERTOEMBARQUE_W As WhereParameter = Nothing
		Private _PUERTOLLEGADA_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _OBSERVACIOND_W As WhereParameter = Nothing
		Private _OBSERVACIONT_W As WhereParameter = Nothing
		Private _OBSERVACIONC_W As WhereParameter = Nothing
		Private _OBSERVACION_W As WhereParameter = Nothing
		Private _PESONETO_W As WhereParameter = Nothing
		Private _PESOBRUTO_W As WhereParameter = Nothing
		Private _TOTALBULTOS_W As WhereParameter = Nothing
		Private _ORIGINARIA_W As WhereParameter = Nothing
		Private _PLAZO_W As WhereParameter = Nothing
		Private _TASACAMBIO_W As WhereParameter = Nothing
		Private _REMISION_W As WhereParameter = Nothing
		Private _ANTICIPO_W As WhereParameter = Nothing
		Private _CPAGO_W As WhereParameter = Nothing
		Private _DIRECCIONENTREGA_W As WhereParameter = Nothing
		Private _SERIALES_W As WhereParameter = Nothing
		Private _DOCUMENTO_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _ORDENPRODUCCION_W As WhereParameter = Nothing
		Private _FLETE_W As WhereParameter = Nothing

	
        ''' <summary>
        ''' Call this before building a new filter on the same entity, or earlier conditions still
        ''' apply.
        ''' </summary>
        Public Sub WhereClauseReset()

		' A column added to the class needs a line here too. Otherwise its cached parameter would
		' outlive the reset while the flushed Query no longer contains it.
		_NUMERO_W = Nothing
		_MES_W = Nothing
		_ANULADO_W = Nothing
		_FECHA_W = Nothing
		_NIT_W = Nothing
		_VENCIMIENTO_W = Nothing
		_VENDEDOR_W = Nothing
		_TERMINAL_W = Nothing
		_VALOR_W = Nothing
		_DESCUENTO_W = Nothing
		_CODIGORETENCION_W = Nothing
		_RETEFUENTE_W = Nothing
		_ANTICIPOIVA_W = Nothing
		_IVA_W = Nothing
		_BODEGA_W = Nothing
		_ESPERA_W = Nothing
		_IMPRESO_W = Nothing
		_RETENCIONICA_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_GM_W = Nothing
		_PEDIDO_W = Nothing
		_ORDENCOMPRA_W = Nothing
		_ICOTERM_W = Nothing
		_PUERTOEMBARQUE_W = Nothing
		_PUERTOLLEGADA_W = Nothing
		_OBSERVACIONES_W = Nothing
		_OBSERVACIOND_W = Nothing
		_OBSERVACIONT_W = Nothing
		_OBSERVACIONC_W = Nothing
		_OBSERVACION_W = Nothing
		_PESONETO_W = Nothing
		_PESOBRUTO_W = Nothing
		_TOTALBULTOS_W = Nothing
		_ORIGINARIA_W = Nothing
		_PLAZO_W = Nothing
		_TASACAMBIO_W = Nothing
		_REMISION_W = Nothing
		_ANTICIPO_W = Nothing
		_CPAGO_W = Nothing
		_DIRECCIONENTREGA_W = Nothing
		_SERIALES_W = Nothing
		_DOCUMENTO_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
		_ORDENPRODUCCION_W = Nothing
		_FLETE_W = Nothing
			' Clearing the cached fields and flushing the query must happen together. With the
			' cache alone cleared, the old conditions stay in the query. With the query alone
			' flushed, the cached parameters are no longer part of it, so setting them would not
			' change the next load.
			Me._entity.Query.FlushWhereParameters()

        End Sub
	
		''' <summary>
		''' Only the entity's Query is used, so any BusinessEntity can be passed.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created once per clause, on first read.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				' Every cached property reads TearOff, so the first such read creates this object.
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' Created once and never reset. It holds only a reference to this clause, so it has no
		''' per-query state to clear.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
		''' <summary>
		''' Read by the nested TearOffWhereParameter through its _clause field. It is set once, in
		''' the constructor.
		''' </summary>
		Private _entity As BusinessEntity
    End Class

	
    ''' <summary>
    ''' Same caching rules as WhereClause, applied to aggregate parameters.
    ''' </summary>
    Public Class AggregateClause
		''' <summary>
		''' Keeps the entity for its Query. Nothing else is read from it.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created once per clause, on first read.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				' Every cached aggregate property reads TearOff, so the first such read creates
				' this object.
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Not cached: every property read adds a new aggregate parameter to the query, so two
		''' reads of VALOR give two aggregates on VALOR.
		''' </summary>
		Public class TearOffAggregateParameter

			''' <summary>
			''' Keeps only the clause. Its _entity supplies the Query on each read.
			''' </summary>
			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		
		Public ReadOnly Property NUMERO() As AggregateParameter
			Get
				' A new AggregateParameter is handed to the query on every read.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property MES() As AggregateParameter
			Get
				' Pairs the MES column name with the same SqlParameter definition used for saving
				' MES.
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

		Public ReadOnly Property NIT() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NIT, Parameters.NIT)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property VENCIMIENTO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VENCIMIENTO, Parameters.VENCIMIENTO)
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

		Public ReadOnly Property TERMINAL() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TERMINAL, Parameters.TERMINAL)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property VALOR() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CODIGORETENCION() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGORETENCION, Parameters.CODIGORETENCION)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property RETEFUENTE() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RETEFUENTE, Parameters.RETEFUENTE)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ANTICIPOIVA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANTICIPOIVA, Parameters.ANTICIPOIVA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property IVA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.IVA, Parameters.IVA)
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

		Public ReadOnly Property IMPRESO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.IMPRESO, Parameters.IMPRESO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property RETENCIONICA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RETENCIONICA, Parameters.RETENCIONICA)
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

		Public ReadOnly Property TRASLADO_GM() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADO_GM, Parameters.TRASLADO_GM)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PEDIDO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PEDIDO, Parameters.PEDIDO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ORDENCOMPRA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ORDENCOMPRA, Parameters.ORDENCOMPRA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ICOTERM() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ICOTERM, Parameters.ICOTERM)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PUERTOEMBARQUE() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PUERTOEMBARQUE, Parameters.PUERTOEMBARQUE)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PUERTOLLEGADA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PUERTOLLEGADA, Parameters.PUERTOLLEGADA)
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

		Public ReadOnly Property OBSERVACIOND() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIOND, Parameters.OBSERVACIOND)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONT() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONT, Parameters.OBSERVACIONT)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONC() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONC, Parameters.OBSERVACIONC)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property OBSERVACION() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACION, Parameters.OBSERVACION)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PESONETO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PESONETO, Parameters.PESONETO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PESOBRUTO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PESOBRUTO, Parameters.PESOBRUTO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property TOTALBULTOS() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TOTALBULTOS, Parameters.TOTALBULTOS)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ORIGINARIA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ORIGINARIA, Parameters.ORIGINARIA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PLAZO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PLAZO, Parameters.PLAZO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property TASACAMBIO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property REMISION() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REMISION, Parameters.REMISION)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ANTICIPO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANTICIPO, Parameters.ANTICIPO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CPAGO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CPAGO, Parameters.CPAGO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DIRECCIONENTREGA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DIRECCIONENTREGA, Parameters.DIRECCIONENTREGA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property SERIALES() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SERIALES, Parameters.SERIALES)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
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

		Public ReadOnly Property ORDENPRODUCCION() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ORDENPRODUCCION, Parameters.ORDENPRODUCCION)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property FLETE() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FLETE, Parameters.FLETE)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			''' <summary>
			''' Set once in the constructor and never changed.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' The first read adds the aggregate to the query. Later reads return the same object until
		''' AggregateClauseReset or FlushData.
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
				' The cache works as in WhereClause. A second read of MES returns the object from
				' the first read, which is already in the Query.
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

		Public ReadOnly Property NIT() As AggregateParameter 
			Get
				If _NIT_W Is Nothing Then
					_NIT_W = TearOff.NIT
				End If
				Return _NIT_W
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

		Public ReadOnly Property VENDEDOR() As AggregateParameter 
			Get
				If _VENDEDOR_W Is Nothing Then
					_VENDEDOR_W = TearOff.VENDEDOR
				End If
				Return _VENDEDOR_W
			End Get
		End Property

		Public ReadOnly Property TERMINAL() As AggregateParameter 
			Get
				If _TERMINAL_W Is Nothing Then
					_TERMINAL_W = TearOff.TERMINAL
				End If
				Return _TERMINAL_W
			End Get
		End Property

		Public ReadOnly Property VALOR() As AggregateParameter 
			Get
				If _VALOR_W Is Nothing Then
					' Example: reading Aggregate.VALOR twice adds one aggregate on VALOR. After
					' AggregateClauseReset, the next read adds a new one.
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

		Public ReadOnly Property IVA() As AggregateParameter 
			Get
				If _IVA_W Is Nothing Then
					_IVA_W = TearOff.IVA
				End If
				Return _IVA_W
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

		Public ReadOnly Property IMPRESO() As AggregateParameter 
			Get
				If _IMPRESO_W Is Nothing Then
					_IMPRESO_W = TearOff.IMPRESO
				End If
				Return _IMPRESO_W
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

		Public ReadOnly Property TRASLADO_GM() As AggregateParameter 
			Get
				If _TRASLADO_GM_W Is Nothing Then
					_TRASLADO_GM_W = TearOff.TRASLADO_GM
				End If
				Return _TRASLADO_GM_W
			End Get
		End Property

		Public ReadOnly Property PEDIDO() As AggregateParameter 
			Get
				If _PEDIDO_W Is Nothing Then
					_PEDIDO_W = TearOff.PEDIDO
				End If
				Return _PEDIDO_W
			End Get
		End Property

		Public ReadOnly Property ORDENCOMPRA() As AggregateParameter 
			Get
				If _ORDENCOMPRA_W Is Nothing Then
					_ORDENCOMPRA_W = TearOff.ORDENCOMPRA
				End If
				Return _ORDENCOMPRA_W
			End Get
		End Property

		Public ReadOnly Property ICOTERM() As AggregateParameter 
			Get
				If _ICOTERM_W Is Nothing Then
					_ICOTERM_W = TearOff.ICOTERM
				End If
				Return _ICOTERM_W
			End Get
		End Property

		Public ReadOnly Property PUERTOEMBARQUE() As AggregateParameter 
			Get
				If _PUERTOEMBARQUE_W Is Nothing Then
					_PUERTOEMBARQUE_W = TearOff.PUERTOEMBARQUE
				End If
				Return _PUERTOEMBARQUE_W
			End Get
		End Property

		Public ReadOnly Property PUERTOLLEGADA() As AggregateParameter 
			Get
				If _PUERTOLLEGADA_W Is Nothing Then
					_PUERTOLLEGADA_W = TearOff.PUERTOLLEGADA
				End If
				Return _PUERTOLLEGADA_W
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

		Public ReadOnly Property OBSERVACIOND() As AggregateParameter 
			Get
				If _OBSERVACIOND_W Is Nothing Then
					_OBSERVACIOND_W = TearOff.OBSERVACIOND
				End If
				Return _OBSERVACIOND_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONT() As AggregateParameter 
			Get
				If _OBSERVACIONT_W Is Nothing Then
					_OBSERVACIONT_W = TearOff.OBSERVACIONT
				End If
				Return _OBSERVACIONT_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONC() As AggregateParameter 
			Get
				If _OBSERVACIONC_W Is Nothing Then
					_OBSERVACIONC_W = TearOff.OBSERVACIONC
				End If
				Return _OBSERVACIONC_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACION() As AggregateParameter 
			Get
				If _OBSERVACION_W Is Nothing Then
					_OBSERVACION_W = TearOff.OBSERVACION
				End If
				Return _OBSERVACION_W
			End Get
		End Property

		Public ReadOnly Property PESONETO() As AggregateParameter 
			Get
				If _PESONETO_W Is Nothing Then
					_PESONETO_W = TearOff.PESONETO
				End If
				Return _PESONETO_W
			End Get
		End Property

		Public ReadOnly Property PESOBRUTO() As AggregateParameter 
			Get
				If _PESOBRUTO_W Is Nothing Then
					_PESOBRUTO_W = TearOff.PESOBRUTO
				End If
				Return _PESOBRUTO_W
			End Get
		End Property

		Public ReadOnly Property TOTALBULTOS() As AggregateParameter 
			Get
				If _TOTALBULTOS_W Is Nothing Then
					_TOTALBULTOS_W = TearOff.TOTALBULTOS
				End If
				Return _TOTALBULTOS_W
			End Get
		End Property

		Public ReadOnly Property ORIGINARIA() As AggregateParameter 
			Get
				If _ORIGINARIA_W Is Nothing Then
					_ORIGINARIA_W = TearOff.ORIGINARIA
				End If
				Return _ORIGINARIA_W
			End Get
		End Property

		Public ReadOnly Property PLAZO() As AggregateParameter 
			Get
				If _PLAZO_W Is Nothing Then
					_PLAZO_W = TearOff.PLAZO
				End If
				Return _PLAZO_W
			End Get
		End Property

		Public ReadOnly Property TASACAMBIO() As AggregateParameter 
			Get
				If _TASACAMBIO_W Is Nothing Then
					_TASACAMBIO_W = TearOff.TASACAMBIO
				End If
				Return _TASACAMBIO_W
			End Get
		End Property

		Public ReadOnly Property REMISION() As AggregateParameter 
			Get
				If _REMISION_W Is Nothing Then
					_REMISION_W = TearOff.REMISION
				End If
				Return _REMISION_W
			End Get
		End Property

		Public ReadOnly Property ANTICIPO() As AggregateParameter 
			Get
				If _ANTICIPO_W Is Nothing Then
					_ANTICIPO_W = TearOff.ANTICIPO
				End If
				Return _ANTICIPO_W
			End Get
		End Property

		Public ReadOnly Property CPAGO() As AggregateParameter 
			Get
				If _CPAGO_W Is Nothing Then
					_CPAGO_W = TearOff.CPAGO
				End If
				Return _CPAGO_W
			End Get
		End Property

		Public ReadOnly Property DIRECCIONENTREGA() As AggregateParameter 
			Get
				If _DIRECCIONENTREGA_W Is Nothing Then
					_DIRECCIONENTREGA_W = TearOff.DIRECCIONENTREGA
				End If
				Return _DIRECCIONENTREGA_W
			End Get
		End Property

		Public ReadOnly Property SERIALES() As AggregateParameter 
			Get
				If _SERIALES_W Is Nothing Then
					_SERIALES_W = TearOff.SERIALES
				End If
				Return _SERIALES_W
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

		Public ReadOnly Property ZONA() As AggregateParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		Public ReadOnly Property ORDENPRODUCCION() As AggregateParameter 
			Get
				If _ORDENPRODUCCION_W Is Nothing Then
					_ORDENPRODUCCION_W = TearOff.ORDENPRODUCCION
				End If
				Return _ORDENPRODUCCION_W
			End Get
		End Property

		Public ReadOnly Property FLETE() As AggregateParameter 
			Get
				If _FLETE_W Is Nothing Then
					_FLETE_W = TearOff.FLETE
				End If
				Return _FLETE_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. Nothing means no aggregate on that column has been added
		''' since the last reset.
		''' </summary>
		Private _NUMERO_W As AggregateParameter = Nothing
		''' <summary>
		''' These fields share names with the WhereClause cache but belong to a different class, so
		''' resetting one clause leaves the other's cache in place.
		''' </summary>
		Private _MES_W As AggregateParameter = Nothing
		Private _ANULADO_W As AggregateParameter = Nothing
		Private _FECHA_W As AggregateParameter = Nothing
		Private _NIT_W As AggregateParameter = Nothing
		Private _VENCIMIENTO_W As AggregateParameter = Nothing
		Private _VENDEDOR_W As AggregateParameter = Nothing
		Private _TERMINAL_W As AggregateParameter = Nothing
		Private _VALOR_W As AggregateParameter = Nothing
		Private _DESCUENTO_W As AggregateParameter = Nothing
		Private _CODIGORETENCION_W As AggregateParameter = Nothing
		Private _RETEFUENTE_W As AggregateParameter = Nothing
		Private _ANTICIPOIVA_W As AggregateParameter = Nothing
		Private _IVA_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _ESPERA_W As AggregateParameter = Nothing
		Private _IMPRESO_W As AggregateParameter = Nothing
		Private _RETENCIONICA_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_GM_W As AggregateParameter = Nothing
		Private _PEDIDO_W As AggregateParameter = Nothing
		Private _ORDENCOMPRA_W As AggregateParameter = Nothing
		Private _ICOTERM_W As AggregateParameter = Nothing
		Private _PUERTOEMBARQUE_W As AggregateParameter = Nothing
		Private _PUERTOLLEGADA_W As AggregateParameter = Nothing
		Private _OBSERVACIONES_W As AggregateParameter = Nothing
		Private _OBSERVACIOND_W As AggregateParameter = Nothing
		Private _OBSERVACIONT_W As AggregateParameter = Nothing
		Private _OBSERVACIONC_W As AggregateParameter = Nothing
		Private _OBSERVACION_W As AggregateParameter = Nothing
		Private _PESONETO_W As AggregateParameter = Nothing
		Private _PESOBRUTO_W As AggregateParameter = Nothing
		Private _TOTALBULTOS_W As AggregateParameter = Nothing
		Private _ORIGINARIA_W As AggregateParameter = Nothing
		Private _PLAZO_W As AggregateParameter = Nothing
		Private _TASACAMBIO_W As AggregateParameter = Nothing
		Private _REMISION_W As AggregateParameter = Nothing
		Private _ANTICIPO_W As AggregateParameter = Nothing
		Private _CPAGO_W As AggregateParameter = Nothing
		Private _DIRECCIONENTREGA_W As AggregateParameter = Nothing
		Private _SERIALES_W As AggregateParameter = Nothing
		Private _DOCUMENTO_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _ORDENPRODUCCION_W As AggregateParameter = Nothing
		Private _FLETE_W As AggregateParameter = Nothing

	
		''' <summary>
		''' Clears every cached aggregate and the query's aggregate list, so the next aggregate
		''' starts empty.
		''' </summary>
		Public Sub AggregateClauseReset()

		' As in WhereClauseReset, a column added to the class needs a line here, or its cached
		' aggregate would outlive the reset.
		_NUMERO_W = Nothing
		_MES_W = Nothing
		_ANULADO_W = Nothing
		_FECHA_W = Nothing
		_NIT_W = Nothing
		_VENCIMIENTO_W = Nothing
		_VENDEDOR_W = Nothing
		_TERMINAL_W = Nothing
		_VALOR_W = Nothing
		_DESCUENTO_W = Nothing
		_CODIGORETENCION_W = Nothing
		_RETEFUENTE_W = Nothing
		_ANTICIPOIVA_W = Nothing
		_IVA_W = Nothing
		_BODEGA_W = Nothing
		_ESPERA_W = Nothing
		_IMPRESO_W = Nothing
		_RETENCIONICA_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_GM_W = Nothing
		_PEDIDO_W = Nothing
		_ORDENCOMPRA_W = Nothing
		_ICOTERM_W = Nothing
		_PUERTOEMBARQUE_W = Nothing
		_PUERTOLLEGADA_W = Nothing
		_OBSERVACIONES_W = Nothing
		_OBSERVACIOND_W = Nothing
		_OBSERVACIONT_W = Nothing
		_OBSERVACIONC_W = Nothing
		_OBSERVACION_W = Nothing
		_PESONETO_W = Nothing
		_PESOBRUTO_W = Nothing
		_TOTALBULTOS_W = Nothing
		_ORIGINARIA_W = Nothing
		_PLAZO_W = Nothing
		_TASACAMBIO_W = Nothing
		_REMISION_W = Nothing
		_ANTICIPO_W = Nothing
		_CPAGO_W = Nothing
		_DIRECCIONENTREGA_W = Nothing
		_SERIALES_W = Nothing
		_DOCUMENTO_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
		_ORDENPRODUCCION_W = Nothing
		_FLETE_W = Nothing
			' Same pairing as WhereClauseReset. The cached aggregate parameters and the query's
			' aggregate list must be cleared together, or the cache and the query disagree.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Only its Query is used.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' Created once and never reset. It holds only a reference to this clause.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter
    End Class	
#End Region

	#Region "Parameters"
	''' <summary>
	''' Protected, so subclasses and the nested clause classes can reach it but outside code cannot.
	''' Each parameter name, including its @ sign, must match the stored procedure's parameter name
	''' exactly, because SqlClient binds by name.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Each read returns a new SqlParameter. An SqlParameter can belong to only one parameter
		''' collection at a time, so insert, update, delete and load commands each need their own
		''' instance.
		''' </summary>
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				' NUMERO is fixed-length Char(12), unlike the other text columns, which are
				' VarChar. SqlClient cuts input longer than Size, so "ABCDEFGHIJKLMN" (14
				' characters) is sent as "ABCDEFGHIJKL", and SQL Server pads shorter values with
				' spaces up to 12.
				Return New SqlParameter("@NUMERO", SqlDbType.Char, 12)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(6): "ABCDEFG" is sent as "ABCDEF".
		''' </summary>
		Public Shared ReadOnly Property MES As SqlParameter
			Get
				Return New SqlParameter("@MES", SqlDbType.VarChar, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ANULADO As SqlParameter
			Get
				' Size 0: SqlClient takes the size of Int, DateTime and Decimal from the type
				' itself.
				Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' DateTime parameter. SQL Server's datetime range is narrower than .NET DateTime, so
		''' DateTime.MinValue cannot be sent through it.
		''' </summary>
		Public Shared ReadOnly Property FECHA As SqlParameter
			Get
				Return New SqlParameter("@FECHA", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(20): a 21-character NIT loses its last character on save.
		''' </summary>
		Public Shared ReadOnly Property NIT As SqlParameter
			Get
				Return New SqlParameter("@NIT", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property VENCIMIENTO As SqlParameter
			Get
				Return New SqlParameter("@VENCIMIENTO", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property VENDEDOR As SqlParameter
			Get
				' Input longer than 4 characters is cut by SqlClient before it reaches the server.
				Return New SqlParameter("@VENDEDOR", SqlDbType.VarChar, 4)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(3), like BODEGA and ZONA.
		''' </summary>
		Public Shared ReadOnly Property TERMINAL As SqlParameter
			Get
				Return New SqlParameter("@TERMINAL", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property VALOR As SqlParameter
			Get
				' No precision or scale is set here, so SqlClient takes them from each value sent.
				Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property DESCUENTO As SqlParameter
			Get
				Return New SqlParameter("@DESCUENTO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(2): "ABC" is sent as "AB".
		''' </summary>
		Public Shared ReadOnly Property CODIGORETENCION As SqlParameter
			Get
				Return New SqlParameter("@CODIGORETENCION", SqlDbType.VarChar, 2)
			End Get
		End Property
		
		Public Shared ReadOnly Property RETEFUENTE As SqlParameter
			Get
				Return New SqlParameter("@RETEFUENTE", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property ANTICIPOIVA As SqlParameter
			Get
				Return New SqlParameter("@ANTICIPOIVA", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property IVA As SqlParameter
			Get
				Return New SqlParameter("@IVA", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(3): "ABCD" is sent as "ABC".
		''' </summary>
		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				Return New SqlParameter("@BODEGA", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		''' <summary>
		''' Int, like the other six Integer columns.
		''' </summary>
		Public Shared ReadOnly Property ESPERA As SqlParameter
			Get
				Return New SqlParameter("@ESPERA", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property IMPRESO As SqlParameter
			Get
				Return New SqlParameter("@IMPRESO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property RETENCIONICA As SqlParameter
			Get
				Return New SqlParameter("@RETENCIONICA", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				' Input longer than 8 characters is cut before it is sent.
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.VarChar, 8)
			End Get
		End Property
		
		Public Shared ReadOnly Property TRASLADO_GM As SqlParameter
			Get
				Return New SqlParameter("@TRASLADO_GM", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar, not Char, so "A1" is sent as two characters, without the padding NUMERO gets.
		''' </summary>
		Public Shared ReadOnly Property PEDIDO As SqlParameter
			Get
				Return New SqlParameter("@PEDIDO", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ORDENCOMPRA As SqlParameter
			Get
				' Up to 4000 characters are sent. Longer text is cut. ORDENPRODUCCION and
				' OBSERVACIONES share this limit.
				Return New SqlParameter("@ORDENCOMPRA", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(20), like NIT.
		''' </summary>
		Public Shared ReadOnly Property ICOTERM As SqlParameter
			Get
				Return New SqlParameter("@ICOTERM", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(15), like PUERTOLLEGADA.
		''' </summary>
		Public Shared ReadOnly Property PUERTOEMBARQUE As SqlParameter
			Get
				Return New SqlParameter("@PUERTOEMBARQUE", SqlDbType.VarChar, 15)
			End Get
		End Property
		
		Public Shared ReadOnly Property PUERTOLLEGADA As SqlParameter
			Get
				Return New SqlParameter("@PUERTOLLEGADA", SqlDbType.VarChar, 15)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACIOND As SqlParameter
			Get
				' The observation columns differ in size: 150 here, 98 for OBSERVACIONT and
				' OBSERVACIONC, and 70 for OBSERVACION. Text beyond each size is cut.
				Return New SqlParameter("@OBSERVACIOND", SqlDbType.VarChar, 150)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACIONT As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONT", SqlDbType.VarChar, 98)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACIONC As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONC", SqlDbType.VarChar, 98)
			End Get
		End Property
		
		''' <summary>
		''' Shortest observation limit: a 75-character value is sent as its first 70 characters.
		''' </summary>
		Public Shared ReadOnly Property OBSERVACION As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACION", SqlDbType.VarChar, 70)
			End Get
		End Property
		
		Public Shared ReadOnly Property PESONETO As SqlParameter
			Get
				Return New SqlParameter("@PESONETO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property PESOBRUTO As SqlParameter
			Get
				Return New SqlParameter("@PESOBRUTO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property TOTALBULTOS As SqlParameter
			Get
				Return New SqlParameter("@TOTALBULTOS", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property ORIGINARIA As SqlParameter
			Get
				Return New SqlParameter("@ORIGINARIA", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property PLAZO As SqlParameter
			Get
				' Decimal with no precision or scale, like the other twelve Decimal parameters.
				Return New SqlParameter("@PLAZO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property TASACAMBIO As SqlParameter
			Get
				Return New SqlParameter("@TASACAMBIO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(50): a 60-character value is sent as its first 50 characters.
		''' </summary>
		Public Shared ReadOnly Property REMISION As SqlParameter
			Get
				Return New SqlParameter("@REMISION", SqlDbType.VarChar, 50)
			End Get
		End Property
		
		Public Shared ReadOnly Property ANTICIPO As SqlParameter
			Get
				Return New SqlParameter("@ANTICIPO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CPAGO As SqlParameter
			Get
				Return New SqlParameter("@CPAGO", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(30): a 35-character value is sent as its first 30 characters.
		''' </summary>
		Public Shared ReadOnly Property DIRECCIONENTREGA As SqlParameter
			Get
				Return New SqlParameter("@DIRECCIONENTREGA", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property SERIALES As SqlParameter
			Get
				Return New SqlParameter("@SERIALES", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property DOCUMENTO As SqlParameter
			Get
				' VarChar(12), unlike NUMERO's Char(12), so shorter values are not padded.
				Return New SqlParameter("@DOCUMENTO", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				' VarChar(12), like DOCUMENTO and PEDIDO.
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				' VarChar(3), like TERMINAL and BODEGA.
				Return New SqlParameter("@ZONA", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property ORDENPRODUCCION As SqlParameter
			Get
				Return New SqlParameter("@ORDENPRODUCCION", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property FLETE As SqlParameter
			Get
				' Decimal. This is the last parameter definition and matches the last column in
				' every list.
				Return New SqlParameter("@FLETE", SqlDbType.Decimal, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Column names in the DataTable. Every typed and s_ property and every query parameter looks
	''' its column up through these constants.
	''' </summary>
	Public class ColumnNames
		
		''' <summary>
		''' Const values are compiled into every place that uses them, so a change here takes effect
		''' in other assemblies only once they are rebuilt. Each value must equal the DataTable
		''' column name, because the base accessors look columns up by it.
		''' </summary>
		Public Const NUMERO As String = "NUMERO"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const NIT As String = "NIT"
		Public Const VENCIMIENTO As String = "VENCIMIENTO"
		Public Const VENDEDOR As String = "VENDEDOR"
		Public Const TERMINAL As String = "TERMINAL"
		Public Const VALOR As String = "VALOR"
		Public Const DESCUENTO As String = "DESCUENTO"
		Public Const CODIGORETENCION As String = "CODIGORETENCION"
		Public Const RETEFUENTE As String = "RETEFUENTE"
		Public Const ANTICIPOIVA As String = "ANTICIPOIVA"
		Public Const IVA As String = "IVA"
		Public Const BODEGA As String = "BODEGA"
		Public Const ESPERA As String = "ESPERA"
		Public Const IMPRESO As String = "IMPRESO"
		Public Const RETENCIONICA As String = "RETENCIONICA"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_GM As String = "TRASLADO_GM"
		Public Const PEDIDO As String = "PEDIDO"
		Public Const ORDENCOMPRA As String = "ORDENCOMPRA"
		Public Const ICOTERM As String = "ICOTERM"
		Public Const PUERTOEMBARQUE As String = "PUERTOEMBARQUE"
		Public Const PUERTOLLEGADA As String = "PUERTOLLEGADA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const OBSERVACIOND As String = "OBSERVACIOND"
		Public Const OBSERVACIONT As String = "OBSERVACIONT"
		Public Const OBSERVACIONC As String = "OBSERVACIONC"
		Public Const OBSERVACION As String = "OBSERVACION"
		Public Const PESONETO As String = "PESONETO"
		Public Const PESOBRUTO As String = "PESOBRUTO"
		Public Const TOTALBULTOS As String = "TOTALBULTOS"
		Public Const ORIGINARIA As String = "ORIGINARIA"
		Public Const PLAZO As String = "PLAZO"
		Public Const TASACAMBIO As String = "TASACAMBIO"
		Public Const REMISION As String = "REMISION"
		Public Const ANTICIPO As String = "ANTICIPO"
		Public Const CPAGO As String = "CPAGO"
		Public Const DIRECCIONENTREGA As String = "DIRECCIONENTREGA"
		Public Const SERIALES As String = "SERIALES"
		Public Const DOCUMENTO As String = "DOCUMENTO"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const ORDENPRODUCCION As String = "ORDENPRODUCCION"
		Public Const FLETE As String = "FLETE"

		''' <summary>
		''' Maps a DataTable column name to its property name. It is Shared, so it needs no
		''' instance, and the map is filled on the first call and then reused.
		''' </summary>
		Shared Function ToPropertyName(ByVal columnName As String) As String

			' The map is built once on first call and then kept in a Shared field for all
			' instances. Hashtable lookups here are case-sensitive, so "numero" finds nothing.
			If ht Is Nothing Then
				
				ht = new Hashtable
				
				' Inside ColumnNames the unqualified NUMERO refers to ColumnNames.NUMERO, so the
				' keys are column names and the values come from PropertyNames. Here both hold
				' "NUMERO", so each entry maps a name to itself.
				ht(NUMERO) = _TBLFACTURASN.PropertyNames.NUMERO
				ht(MES) = _TBLFACTURASN.PropertyNames.MES
				ht(ANULADO) = _TBLFACTURASN.PropertyNames.ANULADO
				ht(FECHA) = _TBLFACTURASN.PropertyNames.FECHA
				ht(NIT) = _TBLFACTURASN.PropertyNames.NIT
				ht(VENCIMIENTO) = _TBLFACTURASN.PropertyNames.VENCIMIENTO
				ht(VENDEDOR) = _TBLFACTURASN.PropertyNames.VENDEDOR
				ht(TERMINAL) = _TBLFACTURASN.PropertyNames.TERMINAL
				ht(VALOR) = _TBLFACTURASN.PropertyNames.VALOR
				ht(DESCUENTO) = _TBLFACTURASN.PropertyNames.DESCUENTO
				ht(CODIGORETENCION) = _TBLFACTURASN.PropertyNames.CODIGORETENCION
				ht(RETEFUENTE) = _TBLFACTURASN.PropertyNames.RETEFUENTE
				ht(ANTICIPOIVA) = _TBLFACTURASN.PropertyNames.ANTICIPOIVA
				ht(IVA) = _TBLFACTURASN.PropertyNames.IVA
				ht(BODEGA) = _TBLFACTURASN.PropertyNames.BODEGA
				ht(ESPERA) = _TBLFACTURASN.PropertyNames.ESPERA
				ht(IMPRESO) = _TBLFACTURASN.PropertyNames.IMPRESO
				ht(RETENCIONICA) = _TBLFACTURASN.PropertyNames.RETENCIONICA
				ht(FECHACREACION) = _TBLFACTURASN.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _TBLFACTURASN.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_GM) = _TBLFACTURASN.PropertyNames.TRASLADO_GM
				ht(PEDIDO) = _TBLFACTURASN.PropertyNames.PEDIDO
				ht(ORDENCOMPRA) = _TBLFACTURASN.PropertyNames.ORDENCOMPRA
				ht(ICOTERM) = _TBLFACTURASN.PropertyNames.ICOTERM
				ht(PUERTOEMBARQUE) = _TBLFACTURASN.PropertyNames.PUERTOEMBARQUE
				ht(PUERTOLLEGADA) = _TBLFACTURASN.PropertyNames.PUERTOLLEGADA
				ht(OBSERVACIONES) = _TBLFACTURASN.PropertyNames.OBSERVACIONES
				ht(OBSERVACIOND) = _TBLFACTURASN.PropertyNames.OBSERVACIOND
				ht(OBSERVACIONT) = _TBLFACTURASN.PropertyNames.OBSERVACIONT
				ht(OBSERVACIONC) = _TBLFACTURASN.PropertyNames.OBSERVACIONC
				ht(OBSERVACION) = _TBLFACTURASN.PropertyNames.OBSERVACION
				ht(PESONETO) = _TBLFACTURASN.PropertyNames.PESONETO
				ht(PESOBRUTO) = _TBLFACTURASN.PropertyNames.PESOBRUTO
				ht(TOTALBULTOS) = _TBLFACTURASN.PropertyNames.TOTALBULTOS
				ht(ORIGINARIA) = _TBLFACTURASN.PropertyNames.ORIGINARIA
				ht(PLAZO) = _TBLFACTURASN.PropertyNames.PLAZO
				ht(TASACAMBIO) = _TBLFACTURASN.PropertyNames.TASACAMBIO
				ht(REMISION) = _TBLFACTURASN.PropertyNames.REMISION
				ht(ANTICIPO) = _TBLFACTURASN.PropertyNames.ANTICIPO
				ht(CPAGO) = _TBLFACTURASN.PropertyNames.CPAGO
				ht(DIRECCIONENTREGA) = _TBLFACTURASN.PropertyNames.DIRECCIONENTREGA
				ht(SERIALES) = _TBLFACTURASN.PropertyNames.SERIALES
				ht(DOCUMENTO) = _TBLFACTURASN.PropertyNames.DOCUMENTO
				ht(NUM_DOC_ESPERA) = _TBLFACTURASN.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _TBLFACTURASN.PropertyNames.ZONA
				ht(ORDENPRODUCCION) = _TBLFACTURASN.PropertyNames.ORDENPRODUCCION
				ht(FLETE) = _TBLFACTURASN.PropertyNames.FLETE

			End If
			
			' A name not in the map gives Nothing, not an exception. Callers must check for
			' Nothing.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Separate from PropertyNames.ht. Each class keeps its own map.
		''' </summary>
		Shared ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names, which here equal the column names. Both lists must stay in step with
	''' ToPropertyName and ToColumnName.
	''' </summary>
	Public class PropertyNames
		
		''' <summary>
		''' Each value here equals the matching ColumnNames value, so ToColumnName and
		''' ToPropertyName currently return their input for any name they know.
		''' </summary>
		Public Const NUMERO As String = "NUMERO"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const NIT As String = "NIT"
		Public Const VENCIMIENTO As String = "VENCIMIENTO"
		Public Const VENDEDOR As String = "VENDEDOR"
		Public Const TERMINAL As String = "TERMINAL"
		Public Const VALOR As String = "VALOR"
		Public Const DESCUENTO As String = "DESCUENTO"
		Public Const CODIGORETENCION As String = "CODIGORETENCION"
		Public Const RETEFUENTE As String = "RETEFUENTE"
		Public Const ANTICIPOIVA As String = "ANTICIPOIVA"
		Public Const IVA As String = "IVA"
		Public Const BODEGA As String = "BODEGA"
		Public Const ESPERA As String = "ESPERA"
		Public Const IMPRESO As String = "IMPRESO"
		Public Const RETENCIONICA As String = "RETENCIONICA"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_GM As String = "TRASLADO_GM"
		Public Const PEDIDO As String = "PEDIDO"
		Public Const ORDENCOMPRA As String = "ORDENCOMPRA"
		Public Const ICOTERM As String = "ICOTERM"
		Public Const PUERTOEMBARQUE As String = "PUERTOEMBARQUE"
		Public Const PUERTOLLEGADA As String = "PUERTOLLEGADA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const OBSERVACIOND As String = "OBSERVACIOND"
		Public Const OBSERVACIONT As String = "OBSERVACIONT"
		Public Const OBSERVACIONC As String = "OBSERVACIONC"
		Public Const OBSERVACION As String = "OBSERVACION"
		Public Const PESONETO As String = "PESONETO"
		Public Const PESOBRUTO As String = "PESOBRUTO"
		Public Const TOTALBULTOS As String = "TOTALBULTOS"
		Public Const ORIGINARIA As String = "ORIGINARIA"
		Public Const PLAZO As String = "PLAZO"
		Public Const TASACAMBIO As String = "TASACAMBIO"
		Public Const REMISION As String = "REMISION"
		Public Const ANTICIPO As String = "ANTICIPO"
		Public Const CPAGO As String = "CPAGO"
		Public Const DIRECCIONENTREGA As String = "DIRECCIONENTREGA"
		Public Const SERIALES As String = "SERIALES"
		Public Const DOCUMENTO As String = "DOCUMENTO"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const ORDENPRODUCCION As String = "ORDENPRODUCCION"
		Public Const FLETE As String = "FLETE"

		''' <summary>
		''' Maps a property name back to its column name, using its own Shared map filled on the
		''' first call.
		''' </summary>
		Shared Function ToColumnName(ByVal propertyName As String) As String

			' Built once on first call, like ColumnNames.ToPropertyName. This map goes the other
			' way, from property name to column name.
			If ht Is Nothing Then
				
				ht = new Hashtable
				
				' The unqualified names here are PropertyNames constants and serve as keys. The
				' values come from ColumnNames.
				ht(NUMERO) = _TBLFACTURASN.ColumnNames.NUMERO
				ht(MES) = _TBLFACTURASN.ColumnNames.MES
				ht(ANULADO) = _TBLFACTURASN.ColumnNames.ANULADO
				ht(FECHA) = _TBLFACTURASN.ColumnNames.FECHA
				ht(NIT) = _TBLFACTURASN.ColumnNames.NIT
				ht(VENCIMIENTO) = _TBLFACTURASN.ColumnNames.VENCIMIENTO
				ht(VENDEDOR) = _TBLFACTURASN.ColumnNames.VENDEDOR
				ht(TERMINAL) = _TBLFACTURASN.ColumnNames.TERMINAL
				ht(VALOR) = _TBLFACTURASN.ColumnNames.VALOR
				ht(DESCUENTO) = _TBLFACTURASN.ColumnNames.DESCUENTO
				ht(CODIGORETENCION) = _TBLFACTURASN.ColumnNames.CODIGORETENCION
				ht(RETEFUENTE) = _TBLFACTURASN.ColumnNames.RETEFUENTE
				ht(ANTICIPOIVA) = _TBLFACTURASN.ColumnNames.ANTICIPOIVA
				ht(IVA) = _TBLFACTURASN.ColumnNames.IVA
				ht(BODEGA) = _TBLFACTURASN.ColumnNames.BODEGA
				ht(ESPERA) = _TBLFACTURASN.ColumnNames.ESPERA
				ht(IMPRESO) = _TBLFACTURASN.ColumnNames.IMPRESO
				ht(RETENCIONICA) = _TBLFACTURASN.ColumnNames.RETENCIONICA
				ht(FECHACREACION) = _TBLFACTURASN.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _TBLFACTURASN.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_GM) = _TBLFACTURASN.ColumnNames.TRASLADO_GM
				ht(PEDIDO) = _TBLFACTURASN.ColumnNames.PEDIDO
				ht(ORDENCOMPRA) = _TBLFACTURASN.ColumnNames.ORDENCOMPRA
				ht(ICOTERM) = _TBLFACTURASN.ColumnNames.ICOTERM
				ht(PUERTOEMBARQUE) = _TBLFACTURASN.ColumnNames.PUERTOEMBARQUE
				ht(PUERTOLLEGADA) = _TBLFACTURASN.ColumnNames.PUERTOLLEGADA
				ht(OBSERVACIONES) = _TBLFACTURASN.ColumnNames.OBSERVACIONES
				ht(OBSERVACIOND) = _TBLFACTURASN.ColumnNames.OBSERVACIOND
				ht(OBSERVACIONT) = _TBLFACTURASN.ColumnNames.OBSERVACIONT
				ht(OBSERVACIONC) = _TBLFACTURASN.ColumnNames.OBSERVACIONC
				ht(OBSERVACION) = _TBLFACTURASN.ColumnNames.OBSERVACION
				ht(PESONETO) = _TBLFACTURASN.ColumnNames.PESONETO
				ht(PESOBRUTO) = _TBLFACTURASN.ColumnNames.PESOBRUTO
				ht(TOTALBULTOS) = _TBLFACTURASN.ColumnNames.TOTALBULTOS
				ht(ORIGINARIA) = _TBLFACTURASN.ColumnNames.ORIGINARIA
				ht(PLAZO) = _TBLFACTURASN.ColumnNames.PLAZO
				ht(TASACAMBIO) = _TBLFACTURASN.ColumnNames.TASACAMBIO
				ht(REMISION) = _TBLFACTURASN.ColumnNames.REMISION
				ht(ANTICIPO) = _TBLFACTURASN.ColumnNames.ANTICIPO
				ht(CPAGO) = _TBLFACTURASN.ColumnNames.CPAGO
				ht(DIRECCIONENTREGA) = _TBLFACTURASN.ColumnNames.DIRECCIONENTREGA
				ht(SERIALES) = _TBLFACTURASN.ColumnNames.SERIALES
				ht(DOCUMENTO) = _TBLFACTURASN.ColumnNames.DOCUMENTO
				ht(NUM_DOC_ESPERA) = _TBLFACTURASN.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _TBLFACTURASN.ColumnNames.ZONA
				ht(ORDENPRODUCCION) = _TBLFACTURASN.ColumnNames.ORDENPRODUCCION
				ht(FLETE) = _TBLFACTURASN.ColumnNames.FLETE

			End If
			
			' Unknown property names return Nothing.
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Filled on the first ToColumnName call and kept for the life of the application domain,
		''' for all instances.
		''' </summary>
		Shared ht As Hashtable = Nothing		
	End Class	
	#End Region		
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Each value must equal the name of the matching s_ property: "s_" followed by the column
	''' name.
	''' </summary>
	Public class StringPropertyNames
		
		''' <summary>
		''' Holds the s_ property names as text, for code that refers to those properties by name.
		''' Nothing in this class reads these constants.
		''' </summary>
		Public Const NUMERO As String = "s_NUMERO"
		Public Const MES As String = "s_MES"
		Public Const ANULADO As String = "s_ANULADO"
		Public Const FECHA As String = "s_FECHA"
		Public Const NIT As String = "s_NIT"
		Public Const VENCIMIENTO As String = "s_VENCIMIENTO"
		Public Const VENDEDOR As String = "s_VENDEDOR"
		Public Const TERMINAL As String = "s_TERMINAL"
		Public Const VALOR As String = "s_VALOR"
		Public Const DESCUENTO As String = "s_DESCUENTO"
		Public Const CODIGORETENCION As String = "s_CODIGORETENCION"
		Public Const RETEFUENTE As String = "s_RETEFUENTE"
		Public Const ANTICIPOIVA As String = "s_ANTICIPOIVA"
		Public Const IVA As String = "s_IVA"
		Public Const BODEGA As String = "s_BODEGA"
		Public Const ESPERA As String = "s_ESPERA"
		Public Const IMPRESO As String = "s_IMPRESO"
		Public Const RETENCIONICA As String = "s_RETENCIONICA"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_GM As String = "s_TRASLADO_GM"
		Public Const PEDIDO As String = "s_PEDIDO"
		Public Const ORDENCOMPRA As String = "s_ORDENCOMPRA"
		Public Const ICOTERM As String = "s_ICOTERM"
		Public Const PUERTOEMBARQUE As String = "s_PUERTOEMBARQUE"
		Public Const PUERTOLLEGADA As String = "s_PUERTOLLEGADA"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const OBSERVACIOND As String = "s_OBSERVACIOND"
		Public Const OBSERVACIONT As String = "s_OBSERVACIONT"
		Public Const OBSERVACIONC As String = "s_OBSERVACIONC"
		Public Const OBSERVACION As String = "s_OBSERVACION"
		Public Const PESONETO As String = "s_PESONETO"
		Public Const PESOBRUTO As String = "s_PESOBRUTO"
		Public Const TOTALBULTOS As String = "s_TOTALBULTOS"
		Public Const ORIGINARIA As String = "s_ORIGINARIA"
		Public Const PLAZO As String = "s_PLAZO"
		Public Const TASACAMBIO As String = "s_TASACAMBIO"
		Public Const REMISION As String = "s_REMISION"
		Public Const ANTICIPO As String = "s_ANTICIPO"
		Public Const CPAGO As String = "s_CPAGO"
		Public Const DIRECCIONENTREGA As String = "s_DIRECCIONENTREGA"
		Public Const SERIALES As String = "s_SERIALES"
		Public Const DOCUMENTO As String = "s_DOCUMENTO"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"
		Public Const ORDENPRODUCCION As String = "s_ORDENPRODUCCION"
		Public Const FLETE As String = "s_FLETE"

	End Class
	#End Region		
	
End Class
