Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' MustInherit, so it is used only through a derived class. All loads and saves call stored
''' procedures whose names are SchemaStoredProcedure followed by proc_DetallesSalidasAjustes and the
''' action.
''' </summary>
Public MustInherit Class _DetallesSalidasAjustes
	Inherits SqlClientEntity

		''' <summary>
		''' Both names must match the DetallesSalidasAjustes object in the database, since dynamic
		''' queries and column mapping go through them.
		''' </summary>
		Public Sub New() 
			' Both names are set in the constructor, so a derived class has them before its first
			' load, query or save; a derived constructor that assigns them again changes what
			' every dynamic query reads from.
			Me.QuerySource = "DetallesSalidasAjustes"
			Me.MappingName = "DetallesSalidasAjustes"
		End Sub

	''' <summary>
	''' Only forwards to the base class. Because the member is Overrides and not NotOverridable, a
	''' derived class can override it again, and it should call MyBase.AddNew before setting values
	''' on the new row.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' The next read of Where or Aggregate goes through the lazy getters, which build a fresh
	''' clause bound to this same entity, so callers can keep using the properties after a flush
	''' without other setup.
	''' </summary>
	Public Overrides Sub FlushData()
		' Both cached clause objects are dropped so later reads of Where and Aggregate build new
		' ones. A kept clause would go on returning its cached parameters without adding them to a
		' cleared query.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		' The base flush runs after both fields are cleared. The two clause fields do not depend
		' on each other, so their order does not matter, but both are reset before control leaves
		' this method.
		MyBase.FlushData()
	End Sub
		
#Region "LoadAll"
	''' <summary>
	''' Unlike LoadByPrimaryKey this is not Overridable, so a derived class cannot change how the
	''' full load is issued, only add its own load methods beside it.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' Nothing is passed rather than an empty ListDictionary, so LoadFromSql gets no parameter
		' collection to walk for this call.
		Dim paramList As ListDictionary = Nothing
		
    	' paramList stays Nothing because this procedure receives no parameters. The result is
    	' whatever LoadFromSql returns.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesSalidasAjustesLoadAll]", paramList, CommandType.StoredProcedure)

	End Function

#End Region	

#Region "LoadByPrimaryKey"
	''' <summary>
	''' The key is a non-nullable Integer, so this method cannot look up a row whose ID is NULL.
	''' Whether a row was found is reported only through the Boolean that LoadFromSql returns. It is
	''' Overridable, so a derived class may change how one row is fetched.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(
ByVal ID As Integer) As Boolean


		' ID is sent as the only parameter, named @ID.
		Dim paramList As ListDictionary = New ListDictionary()
		' The dictionary key is a SqlParameter built fresh by Parameters.ID, named @ID with type
		' Int, so it is not shared with any command from GetInsertCommand, GetUpdateCommand or
		' GetDeleteCommand. The value is the ID argument. For example, LoadByPrimaryKey(42) sends
		' @ID = 42.
		paramList.Add(_DetallesSalidasAjustes.Parameters.ID, ID)

		
		' The command name uses the same bracketed pattern as LoadAll, with the action suffix
		' LoadByPrimaryKey, so the procedure must exist under that exact name.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesSalidasAjustesLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

	End Function
#End Region	

#Region "Properties"	
	''' <summary>
	''' Typed view of the NUMERO column. To tell a NULL column from a value, check
	''' IsColumnNull(ColumnNames.NUMERO) or read s_NUMERO, which returns String.Empty for NULL.
	''' </summary>
	Public Overridable Property NUMERO As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.NUMERO)
		End Get
		Set(ByVal Value As integer)
			MyBase.SetInteger(ColumnNames.NUMERO, Value)
		End Set
	End Property

	Public Overridable Property ANULADO As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.ANULADO)
		End Get
		Set(ByVal Value As integer)
			MyBase.SetInteger(ColumnNames.ANULADO, Value)
		End Set
	End Property

	Public Overridable Property ID As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.ID)
		End Get
		Set(ByVal Value As integer)
			MyBase.SetInteger(ColumnNames.ID, Value)
		End Set
	End Property

	''' <summary>
	''' Writing through this typed property skips the empty-to-NULL rule of s_CCOSTOS, because that
	''' rule lives only in the s_ setter. Values are sent as Char with the size from
	''' Parameters.CCOSTOS.
	''' </summary>
	Public Overridable Property CCOSTOS As String
		Get
			Return MyBase.GetString(ColumnNames.CCOSTOS)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.CCOSTOS, Value)
		End Set
	End Property

	''' <summary>
	''' Sent as Char of size 20 through Parameters.REFERENCIA, the same width as CCOSTOS.
	''' </summary>
	Public Overridable Property REFERENCIA As String
		Get
			Return MyBase.GetString(ColumnNames.REFERENCIA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.REFERENCIA, Value)
		End Set
	End Property

	''' <summary>
	''' The only VarChar column here, of size 40, so its stored value is not padded the way the Char
	''' columns are.
	''' </summary>
	Public Overridable Property DESCRIPCION As String
		Get
			Return MyBase.GetString(ColumnNames.DESCRIPCION)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.DESCRIPCION, Value)
		End Set
	End Property

	''' <summary>
	''' Sent as SqlDbType.Decimal through Parameters.CANTIDAD. That parameter gives no precision or
	''' scale of its own.
	''' </summary>
	Public Overridable Property CANTIDAD As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CANTIDAD)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CANTIDAD, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal, sent through Parameters.VALOR like the other Decimal columns.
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
	''' Decimal, sent through Parameters.TARIFAIVA. Nothing in this class checks its range.
	''' </summary>
	Public Overridable Property TARIFAIVA As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.TARIFAIVA)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.TARIFAIVA, Value)
		End Set
	End Property

	''' <summary>
	''' Sent as Char of size 15, so the width limit on saves and where comparisons comes from
	''' Parameters.UNIDADMEDIDA.
	''' </summary>
	Public Overridable Property UNIDADMEDIDA As String
		Get
			Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal column. Its name alone does not tie it to any other column, and no code here
	''' computes it from other values.
	''' </summary>
	Public Overridable Property PENDIENTE As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PENDIENTE)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PENDIENTE, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal column, read and written like PENDIENTE. This class does no arithmetic between the
	''' two.
	''' </summary>
	Public Overridable Property SALDOACTUAL As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.SALDOACTUAL)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.SALDOACTUAL, Value)
		End Set
	End Property

	''' <summary>
	''' Integer column, read and written the same way as NUMERO and ANULADO.
	''' </summary>
	Public Overridable Property ENSAMBLADO As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
		End Get
		Set(ByVal Value As integer)
			MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal column, sent through Parameters.DESCUENTO.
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
	''' A separate column from CCOSTOS with a narrower Char size of 10 against 20, so a value that
	''' fits CCOSTOS may not fit here.
	''' </summary>
	Public Overridable Property CENTROCOSTOS As String
		Get
			Return MyBase.GetString(ColumnNames.CENTROCOSTOS)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.CENTROCOSTOS, Value)
		End Set
	End Property


#End Region  
	
#Region "String Properties"

	''' <summary>
	''' Text view of NUMERO, in which String.Empty stands for NULL in both directions.
	''' </summary>
	Public Overridable Property s_NUMERO As String
		Get
			' IsColumnNull is checked first, so the formatting call below runs only for a non-NULL
			' value.
			If Me.IsColumnNull(ColumnNames.NUMERO) Then
				Return String.Empty
			Else
				' Text comes from GetIntegerAsString. For example, a stored 15 reads as "15", and
				' a NULL column reads as String.Empty via the branch above.
				Return MyBase.GetIntegerAsString(ColumnNames.NUMERO)
			End If
		End Get
		Set(ByVal Value As String)
			' VB's string "=" treats Nothing as equal to String.Empty, so both Nothing and ""
			' store a database NULL. The same holds for every s_ setter below.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.NUMERO)
			Else
				' The text is parsed by SetIntegerAsString and then assigned through the typed
				' property, so an override of the NUMERO setter also runs for text input. Example:
				' "15" stores 15, and "" stores NULL.
				Me.NUMERO = MyBase.SetIntegerAsString(ColumnNames.NUMERO, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of ANULADO, using the same NULL convention as s_NUMERO.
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
			' Only Nothing or an exact empty string maps to NULL. A value of spaces such as " " is
			' not equal to String.Empty, so it goes to the parse call instead.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.ANULADO)
			Else
				' The parsed Integer goes through the ANULADO property, so ANULADO and s_ANULADO
				' write the column by the same path.
				Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of the key column. Reading it on a new row before insert gives whatever the row
	''' holds, since the procedure supplies the real key only when the insert runs.
	''' </summary>
	Public Overridable Property s_ID As String
		Get
			If Me.IsColumnNull(ColumnNames.ID) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.ID)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				' Setting s_ID to "" makes the key column NULL. LoadByPrimaryKey takes only an
				' Integer, so that state cannot be passed back to it.
				Me.SetColumnNull(ColumnNames.ID)
			Else
				' The text is parsed and then assigned through the ID property, so the rules on
				' that property also hold for text input, including that a value set before insert
				' is not sent.
				Me.ID = MyBase.SetIntegerAsString(ColumnNames.ID, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of the Char column CCOSTOS. Values read this way may carry the padding that Char
	''' columns come back with.
	''' </summary>
	Public Overridable Property s_CCOSTOS As String
		Get
			If Me.IsColumnNull(ColumnNames.CCOSTOS) Then
				Return String.Empty
			Else
				' GetStringAsString is used even though the column is already a string, so every
				' s_ getter has the same shape whatever the column type.
				Return MyBase.GetStringAsString(ColumnNames.CCOSTOS)
			End If
		End Get
		Set(ByVal Value As String)
			' For a text column this means an empty string set through s_CCOSTOS is stored as
			' NULL, and on reading, NULL and an empty value both come back as String.Empty.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CCOSTOS)
			Else
				Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of REFERENCIA, with the same empty-means-NULL rule as s_CCOSTOS.
	''' </summary>
	Public Overridable Property s_REFERENCIA As String
		Get
			If Me.IsColumnNull(ColumnNames.REFERENCIA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.REFERENCIA)
			End If
		End Get
		Set(ByVal Value As String)
			' An empty REFERENCIA from a text box is stored as NULL, not as an empty string.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.REFERENCIA)
			Else
				Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of the VarChar column DESCRIPCION.
	''' </summary>
	Public Overridable Property s_DESCRIPCION As String
		Get
			If Me.IsColumnNull(ColumnNames.DESCRIPCION) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.DESCRIPCION)
			End If
		End Get
		Set(ByVal Value As String)
			' As in the other s_ setters, "" becomes NULL here, so an empty description cannot be
			' saved as a non-NULL empty string through this property.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.DESCRIPCION)
			Else
				Me.DESCRIPCION = MyBase.SetStringAsString(ColumnNames.DESCRIPCION, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of CANTIDAD. The text format comes from GetDecimalAsString.
	''' </summary>
	Public Overridable Property s_CANTIDAD As String
		Get
			If Me.IsColumnNull(ColumnNames.CANTIDAD) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CANTIDAD)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CANTIDAD)
			Else
				' The text is parsed by SetDecimalAsString and then assigned through CANTIDAD, so
				' input that cannot be parsed fails inside that call before the column changes.
				Me.CANTIDAD = MyBase.SetDecimalAsString(ColumnNames.CANTIDAD, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of VALOR, with the same pattern as s_CANTIDAD.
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
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.VALOR)
			Else
				Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of TARIFAIVA. NULL reads as String.Empty, not as a zero value.
	''' </summary>
	Public Overridable Property s_TARIFAIVA As String
		Get
			If Me.IsColumnNull(ColumnNames.TARIFAIVA) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.TARIFAIVA)
			End If
		End Get
		Set(ByVal Value As String)
			' Only "" or Nothing clears the column. A text of "0" stores the number zero, which
			' differs from NULL.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.TARIFAIVA)
			Else
				Me.TARIFAIVA = MyBase.SetDecimalAsString(ColumnNames.TARIFAIVA, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of UNIDADMEDIDA, a Char column of size 15.
	''' </summary>
	Public Overridable Property s_UNIDADMEDIDA As String
		Get
			If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.UNIDADMEDIDA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
			Else
				Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of PENDIENTE.
	''' </summary>
	Public Overridable Property s_PENDIENTE As String
		Get
			If Me.IsColumnNull(ColumnNames.PENDIENTE) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PENDIENTE)
			End If
		End Get
		Set(ByVal Value As String)
			' As with the other Decimal text views, "" stores NULL, and any other text must parse
			' as a decimal.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.PENDIENTE)
			Else
				Me.PENDIENTE = MyBase.SetDecimalAsString(ColumnNames.PENDIENTE, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of SALDOACTUAL.
	''' </summary>
	Public Overridable Property s_SALDOACTUAL As String
		Get
			If Me.IsColumnNull(ColumnNames.SALDOACTUAL) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.SALDOACTUAL)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.SALDOACTUAL)
			Else
				Me.SALDOACTUAL = MyBase.SetDecimalAsString(ColumnNames.SALDOACTUAL, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of ENSAMBLADO, an Integer column like NUMERO.
	''' </summary>
	Public Overridable Property s_ENSAMBLADO As String
		Get
			If Me.IsColumnNull(ColumnNames.ENSAMBLADO) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.ENSAMBLADO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.ENSAMBLADO)
			Else
				Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of DESCUENTO.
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
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.DESCUENTO)
			Else
				Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Text view of CENTROCOSTOS, the Char column of size 10.
	''' </summary>
	Public Overridable Property s_CENTROCOSTOS As String
		Get
			If Me.IsColumnNull(ColumnNames.CENTROCOSTOS) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CENTROCOSTOS)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CENTROCOSTOS)
			Else
				' Assigning through CENTROCOSTOS keeps typed writes and text writes on one path
				' into the column.
				Me.CENTROCOSTOS = MyBase.SetStringAsString(ColumnNames.CENTROCOSTOS, Value)
			End If
		End Set
	End Property


#End Region  	

#Region "Where Clause"
    ''' <summary>
    ''' Created on first use and kept until FlushData clears it, so conditions set through Where
    ''' stay on this entity's query until reset.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
			If _whereClause Is Nothing Then
				' Me is passed, so every parameter this clause adds goes into this entity's own
				' Query and not into another instance's.
				_whereClause = New WhereClause(Me)
			End If
        
		Return _whereClause
        End Get
    End Property
	
	''' <summary>
	''' Holds the single WhereClause for this entity. Nothing until the first read of Where, and set
	''' back to Nothing by FlushData.
	''' </summary>
	Private _whereClause as WhereClause = Nothing
	
    ''' <summary>
    ''' Holds one cached WhereParameter per column plus a TearOff helper. It reaches the query only
    ''' through the BusinessEntity passed to its constructor.
    ''' </summary>
    Public Class WhereClause

		''' <summary>
		''' The entity is typed as BusinessEntity, so the clause relies only on its Query member and
		''' not on this class's own properties.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		Private _tearOff As TearOffWhereParameter 
		''' <summary>
		''' One TearOff helper per clause, created on first use. It holds no per-column state, so
		''' sharing one instance is enough.
		''' </summary>
		Public ReadOnly Property TearOff() As TearOffWhereParameter 
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "TearOff's"
		''' <summary>
		''' Builds a new WhereParameter on each property read and adds it to the query at once. The
		''' cached properties of WhereClause call into this class for their first value.
		''' </summary>
		Public class TearOffWhereParameter

			''' <summary>
			''' Keeps the owning clause so the properties can reach the entity's Query through it.
			''' </summary>
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property NUMERO() As WhereParameter
				Get
					' Adds a new parameter to the query on every read, starting with the Equal
					' operand.
					Dim param As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
					' The parameter enters the query as soon as the property is read, before the
					' caller sets a value or changes the operand, so a read whose result is thrown
					' away still leaves a parameter in the query.
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property ANULADO() As WhereParameter
				Get
					' Each read creates a new object, so reading TearOff.ANULADO twice leaves two
					' ANULADO parameters in the query.
					Dim param As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property ID() As WhereParameter
				Get
					' Builds a new @ID parameter through Parameters.ID. It is a new object,
					' separate from the one LoadByPrimaryKey uses.
					Dim param As WhereParameter = New WhereParameter(ColumnNames.ID, Parameters.ID, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property CCOSTOS() As WhereParameter
				Get
					' Uses the same Char size as the save path, since both get their parameter
					' from Parameters.CCOSTOS.
					Dim param As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property REFERENCIA() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property DESCRIPCION() As WhereParameter
				Get
					' DESCRIPCION conditions use the VarChar size of 40 from
					' Parameters.DESCRIPCION.
					Dim param As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property CANTIDAD() As WhereParameter
				Get
					' Reading this twice gives two independent CANTIDAD conditions, which the
					' cached CANTIDAD property on WhereClause cannot do.
					Dim param As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property VALOR() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property TARIFAIVA() As WhereParameter
				Get
					' Each read adds another TARIFAIVA condition with Equal as its starting
					' operand.
					Dim param As WhereParameter = New WhereParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
				Get
					' UNIDADMEDIDA conditions use the Char size of 15 from
					' Parameters.UNIDADMEDIDA.
					Dim param As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property PENDIENTE() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.PENDIENTE, Parameters.PENDIENTE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property SALDOACTUAL() As WhereParameter
				Get
					' Adds a new SALDOACTUAL condition on each read, like every other TearOff
					' property.
					Dim param As WhereParameter = New WhereParameter(ColumnNames.SALDOACTUAL, Parameters.SALDOACTUAL, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property ENSAMBLADO() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property DESCUENTO() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property CENTROCOSTOS() As WhereParameter
				Get
					' CENTROCOSTOS conditions use the Char size of 10, narrower than CCOSTOS.
					Dim param As WhereParameter = New WhereParameter(ColumnNames.CENTROCOSTOS, Parameters.CENTROCOSTOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property


			''' <summary>
			''' A back-reference to the owning clause. The properties reach the clause's Private
			''' _entity through it, which VB allows because this class is nested inside WhereClause.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' Cached: the first read creates the parameter and adds it to the query, and later reads
		''' return the same object without adding it again. To put two conditions on one column,
		''' such as a lower and an upper bound on CANTIDAD, use TearOff. TearOff adds a new
		''' parameter on every read.
		''' </summary>
		Public ReadOnly Property NUMERO() As WhereParameter 
			Get
				' Example: reading Where.NUMERO twice returns one object and leaves one NUMERO
				' parameter in the query, while Where.TearOff.NUMERO read twice leaves two.
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
			End Get
		End Property

		Public ReadOnly Property ANULADO() As WhereParameter 
			Get
				If _ANULADO_W Is Nothing Then
					' The cache field is filled from the TearOff helper, so the parameter is
					' created and added to the query by the same code in both paths.
					_ANULADO_W = TearOff.ANULADO
				End If
				Return _ANULADO_W
			End Get
		End Property

		Public ReadOnly Property ID() As WhereParameter 
			Get
				If _ID_W Is Nothing Then
					' The cached ID parameter stays until WhereClauseReset or FlushData, so
					' setting its value again changes the one existing condition rather than
					' adding another.
					_ID_W = TearOff.ID
				End If
				Return _ID_W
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

		Public ReadOnly Property REFERENCIA() As WhereParameter 
			Get
				If _REFERENCIA_W Is Nothing Then
					_REFERENCIA_W = TearOff.REFERENCIA
				End If
				Return _REFERENCIA_W
			End Get
		End Property

		Public ReadOnly Property DESCRIPCION() As WhereParameter 
			Get
				If _DESCRIPCION_W Is Nothing Then
					_DESCRIPCION_W = TearOff.DESCRIPCION
				End If
				Return _DESCRIPCION_W
			End Get
		End Property

		Public ReadOnly Property CANTIDAD() As WhereParameter 
			Get
				If _CANTIDAD_W Is Nothing Then
					' If the caller reads TearOff.CANTIDAD first and then Where.CANTIDAD, the
					' cached read still adds its own parameter, giving two CANTIDAD conditions.
					_CANTIDAD_W = TearOff.CANTIDAD
				End If
				Return _CANTIDAD_W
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

		Public ReadOnly Property TARIFAIVA() As WhereParameter 
			Get
				If _TARIFAIVA_W Is Nothing Then
					_TARIFAIVA_W = TearOff.TARIFAIVA
				End If
				Return _TARIFAIVA_W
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

		Public ReadOnly Property PENDIENTE() As WhereParameter 
			Get
				If _PENDIENTE_W Is Nothing Then
					_PENDIENTE_W = TearOff.PENDIENTE
				End If
				Return _PENDIENTE_W
			End Get
		End Property

		Public ReadOnly Property SALDOACTUAL() As WhereParameter 
			Get
				If _SALDOACTUAL_W Is Nothing Then
					_SALDOACTUAL_W = TearOff.SALDOACTUAL
				End If
				Return _SALDOACTUAL_W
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

		Public ReadOnly Property DESCUENTO() As WhereParameter 
			Get
				If _DESCUENTO_W Is Nothing Then
					_DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return _DESCUENTO_W
			End Get
		End Property

		Public ReadOnly Property CENTROCOSTOS() As WhereParameter 
			Get
				If _CENTROCOSTOS_W Is Nothing Then
					_CENTROCOSTOS_W = TearOff.CENTROCOSTOS
				End If
				Return _CENTROCOSTOS_W
			End Get
		End Property

#End Region	

		''' <summary>
		''' One cache field per column. Nothing means the column has not been read through this
		''' clause since the last reset.
		''' </summary>
		Private _NUMERO_W As WhereParameter = Nothing
		Private _ANULADO_W As WhereParameter = Nothing
		Private _ID_W As WhereParameter = Nothing
		Private _CCOSTOS_W As WhereParameter = Nothing
		Private _REFERENCIA_W As WhereParameter = Nothing
		Private _DESCRIPCION_W As WhereParameter = Nothing
		Private _CANTIDAD_W As WhereParameter = Nothing
		Private _VALOR_W As WhereParameter = Nothing
		Private _TARIFAIVA_W As WhereParameter = Nothing
		Private _UNIDADMEDIDA_W As WhereParameter = Nothing
		Private _PENDIENTE_W As WhereParameter = Nothing
		Private _SALDOACTUAL_W As WhereParameter = Nothing
		Private _ENSAMBLADO_W As WhereParameter = Nothing
		Private _DESCUENTO_W As WhereParameter = Nothing
		Private _CENTROCOSTOS_W As WhereParameter = Nothing

		''' <summary>
		''' Clears both the cached parameters and the query's where list. Doing only one leaves them
		''' out of step. Clearing only the cache lets the next read add a second parameter beside
		''' the old one. Flushing only the query makes the cached properties hand back parameters
		''' that are no longer in it, so their conditions are dropped without notice.
		''' </summary>
		Public Sub WhereClauseReset()

		' All fifteen fields are cleared before the query is flushed, so no cached parameter
		' points at a parameter that is no longer in the query once this method returns.
		_NUMERO_W = Nothing
		_ANULADO_W = Nothing
		_ID_W = Nothing
		_CCOSTOS_W = Nothing
		_REFERENCIA_W = Nothing
		_DESCRIPCION_W = Nothing
		_CANTIDAD_W = Nothing
		_VALOR_W = Nothing
		_TARIFAIVA_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_PENDIENTE_W = Nothing
		_SALDOACTUAL_W = Nothing
		_ENSAMBLADO_W = Nothing
		_DESCUENTO_W = Nothing
		_CENTROCOSTOS_W = Nothing
				' FlushWhereParameters clears only the where list of this entity's Query.
				' Aggregate parameters are left as they are.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives every where parameter. It is set once in the constructor
		''' and not changed afterward.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	
	
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Created on first use and kept until FlushData clears it.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
			' Built lazily like Where, and passed Me for the same reason.
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If
        
		Return _aggregateClause
        End Get
    End Property

	''' <summary>
	''' The single AggregateClause for this entity. Cleared by FlushData.
	''' </summary>
	Private _aggregateClause as AggregateClause = Nothing
	
    ''' <summary>
    ''' Mirrors WhereClause, with AggregateParameter objects in place of where conditions.
    ''' </summary>
    Public Class AggregateClause

		''' <summary>
		''' Stores the entity whose Query receives the aggregate parameters.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		Private _tearOff As TearOffAggregateParameter 
		''' <summary>
		''' One TearOff helper per aggregate clause, created on first read.
		''' </summary>
		Public ReadOnly Property TearOff() As TearOffAggregateParameter 
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Builds a new AggregateParameter on each read and adds it to the query at once.
		''' </summary>
		Public class TearOffAggregateParameter
		
			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		Public ReadOnly Property NUMERO() As AggregateParameter
			Get
				' Adds a new aggregate parameter to the query on every read.
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
				' Unlike the where version, the constructor takes no operand. The parameter is in
				' the query as soon as the property is read.
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property ANULADO() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property ID() As AggregateParameter
			Get
				' Each read adds a separate aggregate on ID. Reading it twice gives two.
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.ID, Parameters.ID)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property REFERENCIA() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property DESCRIPCION() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property CANTIDAD() As AggregateParameter
			Get
				' Reading TearOff.CANTIDAD twice gives two aggregate parameters on CANTIDAD, which
				' the cached property cannot.
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property VALOR() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property TARIFAIVA() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property PENDIENTE() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.PENDIENTE, Parameters.PENDIENTE)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property SALDOACTUAL() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.SALDOACTUAL, Parameters.SALDOACTUAL)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property CENTROCOSTOS() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CENTROCOSTOS, Parameters.CENTROCOSTOS)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property


			''' <summary>
			''' A back-reference used to reach the outer clause's Private _entity. VB permits this
			''' because the class is nested.
			''' </summary>
			Private _clause as AggregateClause
		End Class
#End Region	

		''' <summary>
		''' Cached the same way as in WhereClause. Use TearOff to apply two aggregates to the same
		''' column.
		''' </summary>
		Public ReadOnly Property NUMERO() As AggregateParameter 
			Get
				' Example: Aggregate.NUMERO read three times creates and adds one parameter, and
				' the two later reads return that same object.
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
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

		Public ReadOnly Property ID() As AggregateParameter 
			Get
				If _ID_W Is Nothing Then
					_ID_W = TearOff.ID
				End If
				Return _ID_W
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

		Public ReadOnly Property REFERENCIA() As AggregateParameter 
			Get
				If _REFERENCIA_W Is Nothing Then
					_REFERENCIA_W = TearOff.REFERENCIA
				End If
				Return _REFERENCIA_W
			End Get
		End Property

		Public ReadOnly Property DESCRIPCION() As AggregateParameter 
			Get
				If _DESCRIPCION_W Is Nothing Then
					_DESCRIPCION_W = TearOff.DESCRIPCION
				End If
				Return _DESCRIPCION_W
			End Get
		End Property

		Public ReadOnly Property CANTIDAD() As AggregateParameter 
			Get
				If _CANTIDAD_W Is Nothing Then
					' The cached parameter stays in the query until AggregateClauseReset or
					' FlushData.
					_CANTIDAD_W = TearOff.CANTIDAD
				End If
				Return _CANTIDAD_W
			End Get
		End Property

		Public ReadOnly Property VALOR() As AggregateParameter 
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
			End Get
		End Property

		Public ReadOnly Property TARIFAIVA() As AggregateParameter 
			Get
				If _TARIFAIVA_W Is Nothing Then
					_TARIFAIVA_W = TearOff.TARIFAIVA
				End If
				Return _TARIFAIVA_W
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

		Public ReadOnly Property PENDIENTE() As AggregateParameter 
			Get
				If _PENDIENTE_W Is Nothing Then
					_PENDIENTE_W = TearOff.PENDIENTE
				End If
				Return _PENDIENTE_W
			End Get
		End Property

		Public ReadOnly Property SALDOACTUAL() As AggregateParameter 
			Get
				If _SALDOACTUAL_W Is Nothing Then
					_SALDOACTUAL_W = TearOff.SALDOACTUAL
				End If
				Return _SALDOACTUAL_W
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

		Public ReadOnly Property DESCUENTO() As AggregateParameter 
			Get
				If _DESCUENTO_W Is Nothing Then
					_DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return _DESCUENTO_W
			End Get
		End Property

		Public ReadOnly Property CENTROCOSTOS() As AggregateParameter 
			Get
				If _CENTROCOSTOS_W Is Nothing Then
					_CENTROCOSTOS_W = TearOff.CENTROCOSTOS
				End If
				Return _CENTROCOSTOS_W
			End Get
		End Property


		''' <summary>
		''' One cache field per column for aggregates, separate from the fields of the same names in
		''' WhereClause.
		''' </summary>
		Private _NUMERO_W As AggregateParameter = Nothing
		Private _ANULADO_W As AggregateParameter = Nothing
		Private _ID_W As AggregateParameter = Nothing
		Private _CCOSTOS_W As AggregateParameter = Nothing
		Private _REFERENCIA_W As AggregateParameter = Nothing
		Private _DESCRIPCION_W As AggregateParameter = Nothing
		Private _CANTIDAD_W As AggregateParameter = Nothing
		Private _VALOR_W As AggregateParameter = Nothing
		Private _TARIFAIVA_W As AggregateParameter = Nothing
		Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
		Private _PENDIENTE_W As AggregateParameter = Nothing
		Private _SALDOACTUAL_W As AggregateParameter = Nothing
		Private _ENSAMBLADO_W As AggregateParameter = Nothing
		Private _DESCUENTO_W As AggregateParameter = Nothing
		Private _CENTROCOSTOS_W As AggregateParameter = Nothing

		''' <summary>
		''' Same pairing as WhereClauseReset: the cached aggregate parameters and the query's
		''' aggregate list are cleared together.
		''' </summary>
		Public Sub AggregateClauseReset()

		' Clearing the fields first and flushing last follows the same order as WhereClauseReset.
		_NUMERO_W = Nothing
		_ANULADO_W = Nothing
		_ID_W = Nothing
		_CCOSTOS_W = Nothing
		_REFERENCIA_W = Nothing
		_DESCRIPCION_W = Nothing
		_CANTIDAD_W = Nothing
		_VALOR_W = Nothing
		_TARIFAIVA_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_PENDIENTE_W = Nothing
		_SALDOACTUAL_W = Nothing
		_ENSAMBLADO_W = Nothing
		_DESCUENTO_W = Nothing
		_CENTROCOSTOS_W = Nothing
				' FlushAggregateParameters leaves the where list untouched, so this reset and
				' WhereClauseReset are independent.
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives every aggregate parameter.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	

#End Region	

#Region "IDdataItem Members"
	''' <summary>
	''' Each call builds a new SqlCommand with new parameters, so commands for insert, update and
	''' delete share no SqlParameter objects.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
    	Dim cmd As SqlCommand = New SqlCommand
    	cmd.CommandType = CommandType.StoredProcedure
		' Uses the same bracketed name pattern as the loads, with the suffix Insert.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesSalidasAjustesInsert]"

		' ID is already in the collection here, since CreateParameters adds all fifteen columns.
		' The lookup by ParameterName works because both use the name from Parameters.ID.
		Me.CreateParameters(cmd)
		' The lookup below by ParameterName throws if @ID is not in the collection, so
		' CreateParameters has to run before it.
		Dim p As SqlParameter
		' ID is the only output parameter on insert, so the stored procedure supplies its value.
		' Because SourceColumn is ID, running the command through a data adapter writes the
		' returned key back into the row, and the ID property reads it after saving.
		p = cmd.Parameters(Parameters.ID.ParameterName)
		' Direction Output, not InputOutput, means the ID held on a new row is not sent to the
		' procedure.
		p.Direction = ParameterDirection.Output

		Return cmd

	End Function
	
	''' <summary>
	''' Builds the update command. Every parameter keeps the default Input direction, ID included,
	''' so the row's current key goes to the procedure as an input.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
    	cmd.CommandType = CommandType.StoredProcedure
    	' Uses the same bracketed pattern, with the suffix Update.
    	cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesSalidasAjustesUpdate]"

		' Update sends every column with the row's current values, not only the changed ones, and
		' ID is among them.
		Me.CreateParameters(cmd) 		
    	
		Return cmd					
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
    	' Uses the same bracketed pattern, with the suffix Delete.
    	cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesSalidasAjustesDelete]"

		Dim p As SqlParameter
		' Delete sends only ID. The other columns are not passed.
		p = cmd.Parameters.Add(Parameters.ID)
		' Bound by SourceColumn like the others, so the value comes from the ID column of the row
		' being processed.
		p.SourceColumn = ColumnNames.ID
		p.SourceVersion = DataRowVersion.Current
		
		Return cmd
		
	End Function	
	
	''' <summary>
	''' Columns are bound through SourceColumn instead of being given values, so one command serves
	''' every row in an update pass. A new table column needs an entry here, in Parameters,
	''' ColumnNames, PropertyNames and StringPropertyNames. Without the entry here, it is never sent
	''' on insert or update.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		' Each pair of lines below adds one fresh parameter from Parameters, binds it to its
		' column and reads the row's current, edited value rather than its original one.
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		' DataRowVersion.Current is set on every parameter, so edited values are sent, not the
		' values as first loaded.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANULADO)
		p.SourceColumn = ColumnNames.ANULADO
		p.SourceVersion = DataRowVersion.Current

		' ID is added here as an input. Only GetInsertCommand turns it into an output after this
		' method returns.
		p = cmd.Parameters.Add(Parameters.ID)
		p.SourceColumn = ColumnNames.ID
		p.SourceVersion = DataRowVersion.Current

		' CCOSTOS is sent with the Char size from Parameters.CCOSTOS.
		p = cmd.Parameters.Add(Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.REFERENCIA)
		p.SourceColumn = ColumnNames.REFERENCIA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DESCRIPCION)
		p.SourceColumn = ColumnNames.DESCRIPCION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CANTIDAD)
		p.SourceColumn = ColumnNames.CANTIDAD
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VALOR)
		p.SourceColumn = ColumnNames.VALOR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TARIFAIVA)
		p.SourceColumn = ColumnNames.TARIFAIVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
		p.SourceColumn = ColumnNames.UNIDADMEDIDA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PENDIENTE)
		p.SourceColumn = ColumnNames.PENDIENTE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SALDOACTUAL)
		p.SourceColumn = ColumnNames.SALDOACTUAL
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
		p.SourceColumn = ColumnNames.ENSAMBLADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DESCUENTO)
		p.SourceColumn = ColumnNames.DESCUENTO
		p.SourceVersion = DataRowVersion.Current

		' The last of fifteen parameters, one for each constant in ColumnNames.
		p = cmd.Parameters.Add(Parameters.CENTROCOSTOS)
		p.SourceColumn = ColumnNames.CENTROCOSTOS
		p.SourceVersion = DataRowVersion.Current

	End Sub	
#End Region	

	
#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every read. This is required because a
	''' SqlParameter can belong to only one parameter collection, and every command and every load
	''' adds these again.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Names must match the stored procedure parameters, since every command here runs as
		''' CommandType.StoredProcedure and binds by name.
		''' </summary>
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				' The size is 0 because Int has a fixed width. The same holds for the other Int
				' parameters.
				Return New SqlParameter("@NUMERO", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property ANULADO As SqlParameter
			Get
				Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property ID As SqlParameter
			Get
				' @ID also serves LoadByPrimaryKey and the delete command. Each of them gets its
				' own new object from this property.
				Return New SqlParameter("@ID", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CCOSTOS As SqlParameter
			Get
				' Each Size caps what is sent for that column: 20, 40, 15 or 10 characters. A
				' longer string is cut to that length rather than rejected. Char columns come back
				' from SQL Server padded with trailing spaces to the full length.
				Return New SqlParameter("@CCOSTOS", SqlDbType.Char, 20)
			End Get
		End Property

		Public Shared ReadOnly Property REFERENCIA As SqlParameter
			Get
				Return New SqlParameter("@REFERENCIA", SqlDbType.Char, 20)
			End Get
		End Property

		Public Shared ReadOnly Property DESCRIPCION As SqlParameter
			Get
				' The size of 40 matches the VarChar width used for DESCRIPCION in both saves and
				' where conditions.
				Return New SqlParameter("@DESCRIPCION", SqlDbType.VarChar, 40)
			End Get
		End Property

		Public Shared ReadOnly Property CANTIDAD As SqlParameter
			Get
				' Decimal parameters here set no precision or scale, only the type.
				Return New SqlParameter("@CANTIDAD", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property VALOR As SqlParameter
			Get
				Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property TARIFAIVA As SqlParameter
			Get
				Return New SqlParameter("@TARIFAIVA", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
			Get
				' Size 15 for UNIDADMEDIDA.
				Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
			End Get
		End Property

		Public Shared ReadOnly Property PENDIENTE As SqlParameter
			Get
				Return New SqlParameter("@PENDIENTE", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property SALDOACTUAL As SqlParameter
			Get
				Return New SqlParameter("@SALDOACTUAL", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
			Get
				Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property DESCUENTO As SqlParameter
			Get
				Return New SqlParameter("@DESCUENTO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CENTROCOSTOS As SqlParameter
			Get
				' Size 10 for CENTROCOSTOS, half the width of CCOSTOS.
				Return New SqlParameter("@CENTROCOSTOS", SqlDbType.Char, 10)
			End Get
		End Property

	End Class	
#End Region	

#Region "Column Names"
	''' <summary>
	''' Column names used as keys by the typed getters and setters, by IsColumnNull and
	''' SetColumnNull, and as SourceColumn on every command parameter. A wrong value here breaks all
	''' of those for that column.
	''' </summary>
	Public class ColumnNames
		
		Public Const NUMERO As String = "NUMERO"
		Public Const ANULADO As String = "ANULADO"
		Public Const ID As String = "ID"
		Public Const CCOSTOS As String = "CCOSTOS"
		Public Const REFERENCIA As String = "REFERENCIA"
		Public Const DESCRIPCION As String = "DESCRIPCION"
		Public Const CANTIDAD As String = "CANTIDAD"
		Public Const VALOR As String = "VALOR"
		Public Const TARIFAIVA As String = "TARIFAIVA"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const PENDIENTE As String = "PENDIENTE"
		Public Const SALDOACTUAL As String = "SALDOACTUAL"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"
		Public Const DESCUENTO As String = "DESCUENTO"
		Public Const CENTROCOSTOS As String = "CENTROCOSTOS"

		''' <summary>
		''' Shared by every instance and Nothing until the first call to ToPropertyName.
		''' </summary>
		Private Shared ht as Hashtable 
	
		''' <summary>
		''' The table is built on the first call and shared by every instance. Lookups are
		''' case-sensitive, and a name not listed returns Nothing.
		''' </summary>
		Shared Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled once. Later calls skip this block and only look up the key.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				' Every column name maps to an identical property name here. The table still has
				' to change if a property is renamed.
				ht(NUMERO) = _DetallesSalidasAjustes.PropertyNames.NUMERO
				ht(ANULADO) = _DetallesSalidasAjustes.PropertyNames.ANULADO
				ht(ID) = _DetallesSalidasAjustes.PropertyNames.ID
				ht(CCOSTOS) = _DetallesSalidasAjustes.PropertyNames.CCOSTOS
				ht(REFERENCIA) = _DetallesSalidasAjustes.PropertyNames.REFERENCIA
				ht(DESCRIPCION) = _DetallesSalidasAjustes.PropertyNames.DESCRIPCION
				ht(CANTIDAD) = _DetallesSalidasAjustes.PropertyNames.CANTIDAD
				ht(VALOR) = _DetallesSalidasAjustes.PropertyNames.VALOR
				ht(TARIFAIVA) = _DetallesSalidasAjustes.PropertyNames.TARIFAIVA
				ht(UNIDADMEDIDA) = _DetallesSalidasAjustes.PropertyNames.UNIDADMEDIDA
				ht(PENDIENTE) = _DetallesSalidasAjustes.PropertyNames.PENDIENTE
				ht(SALDOACTUAL) = _DetallesSalidasAjustes.PropertyNames.SALDOACTUAL
				ht(ENSAMBLADO) = _DetallesSalidasAjustes.PropertyNames.ENSAMBLADO
				ht(DESCUENTO) = _DetallesSalidasAjustes.PropertyNames.DESCUENTO
				ht(CENTROCOSTOS) = _DetallesSalidasAjustes.PropertyNames.CENTROCOSTOS

			End If
			
			' Example: ToPropertyName("CANTIDAD") returns "CANTIDAD", and
			' ToPropertyName("cantidad") returns Nothing because the keys match exactly.
			Return CType(ht(columnName), String)
			
		End Function

	End Class	
#End Region	
	
#Region "Property Names"
	''' <summary>
	''' Property names, used as the keys of the reverse table in ToColumnName.
	''' </summary>
	Public class PropertyNames
		
		Public Const NUMERO As String = "NUMERO"
		Public Const ANULADO As String = "ANULADO"
		Public Const ID As String = "ID"
		Public Const CCOSTOS As String = "CCOSTOS"
		Public Const REFERENCIA As String = "REFERENCIA"
		Public Const DESCRIPCION As String = "DESCRIPCION"
		Public Const CANTIDAD As String = "CANTIDAD"
		Public Const VALOR As String = "VALOR"
		Public Const TARIFAIVA As String = "TARIFAIVA"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const PENDIENTE As String = "PENDIENTE"
		Public Const SALDOACTUAL As String = "SALDOACTUAL"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"
		Public Const DESCUENTO As String = "DESCUENTO"
		Public Const CENTROCOSTOS As String = "CENTROCOSTOS"

		''' <summary>
		''' A separate Shared table from the one in ColumnNames, filled on the first ToColumnName
		''' call.
		''' </summary>
		Private Shared ht as Hashtable 
	
		''' <summary>
		''' Built on the first call and shared. Lookups are case-sensitive, and an unknown property
		''' name returns Nothing.
		''' </summary>
		Shared Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				' The keys are property names and the values are column names, the inverse of
				' ToPropertyName, so a rename has to change both tables together.
				ht(NUMERO) = ColumnNames.NUMERO
				ht(ANULADO) = ColumnNames.ANULADO
				ht(ID) = ColumnNames.ID
				ht(CCOSTOS) = ColumnNames.CCOSTOS
				ht(REFERENCIA) = ColumnNames.REFERENCIA
				ht(DESCRIPCION) = ColumnNames.DESCRIPCION
				ht(CANTIDAD) = ColumnNames.CANTIDAD
				ht(VALOR) = ColumnNames.VALOR
				ht(TARIFAIVA) = ColumnNames.TARIFAIVA
				ht(UNIDADMEDIDA) = ColumnNames.UNIDADMEDIDA
				ht(PENDIENTE) = ColumnNames.PENDIENTE
				ht(SALDOACTUAL) = ColumnNames.SALDOACTUAL
				ht(ENSAMBLADO) = ColumnNames.ENSAMBLADO
				ht(DESCUENTO) = ColumnNames.DESCUENTO
				ht(CENTROCOSTOS) = ColumnNames.CENTROCOSTOS

			End If
			
			' Example: ToColumnName("VALOR") returns "VALOR", and a name not in the table returns
			' Nothing.
			Return CType(ht(propertyName), String)
			
		End Function
		

	End Class
#End Region	
	
#Region "String Property Names"
	''' <summary>
	''' Names of the s_ text properties, for code that binds or reads properties by name. Each must
	''' match a property declared above.
	''' </summary>
	Public class StringPropertyNames
		
		''' <summary>
		''' Each value is "s_" followed by the property name. For example, CANTIDAD maps to
		''' "s_CANTIDAD", the text property declared above.
		''' </summary>
		Public Const NUMERO As String = "s_NUMERO"
		Public Const ANULADO As String = "s_ANULADO"
		Public Const ID As String = "s_ID"
		Public Const CCOSTOS As String = "s_CCOSTOS"
		Public Const REFERENCIA As String = "s_REFERENCIA"
		Public Const DESCRIPCION As String = "s_DESCRIPCION"
		Public Const CANTIDAD As String = "s_CANTIDAD"
		Public Const VALOR As String = "s_VALOR"
		Public Const TARIFAIVA As String = "s_TARIFAIVA"
		Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
		Public Const PENDIENTE As String = "s_PENDIENTE"
		Public Const SALDOACTUAL As String = "s_SALDOACTUAL"
		Public Const ENSAMBLADO As String = "s_ENSAMBLADO"
		Public Const DESCUENTO As String = "s_DESCUENTO"
		Public Const CENTROCOSTOS As String = "s_CENTROCOSTOS"

	End Class	
#End Region		
	
End Class
