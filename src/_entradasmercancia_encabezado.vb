' Maps the database table named entradasmercancia_encabezado onto a MustInherit entity built on
' the dOOdads SqlClientEntity base class. Rows are loaded through stored procedures, either all
' rows or one row by the Numero key. Values are then read and written through typed properties, or
' through s_ text properties that turn an empty string into a database null. The Where and
' Aggregate builders add per-column parameters to the entity's Query object, caching one parameter
' per column until they are reset. Saving runs insert, update and delete commands whose parameters
' are bound to row columns by name, and nested name classes translate between column, property and
' string-property names.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

''' <summary>
''' The class cannot be instantiated itself, so callers work with a class derived from it. Derived
''' classes can override the Overridable loaders and properties below to change how a row is loaded,
''' read or written.
''' </summary>
Public MustInherit Class _entradasmercancia_encabezado
	Inherits SqlClientEntity

		''' <summary>
		''' Gives both QuerySource and MappingName the same table name. Nothing else in this class
		''' reads them, so a change of table name has to be made to both strings here.
		''' </summary>
		Public Sub New() 
			Me.QuerySource = "entradasmercancia_encabezado"
			Me.MappingName = "entradasmercancia_encabezado"
		End Sub

	''' <summary>
	''' Passes straight through to the base AddNew and sets no defaults of its own. A field such as
	''' Numero must therefore be set by the caller before saving, because the insert command reads
	''' every column, including the key, from the row.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
					
	''' <summary>
	''' Drops the cached Where and Aggregate builders before delegating. The next use of Where or
	''' Aggregate then builds fresh builder objects with empty per-column caches, instead of handing
	''' back parameter objects made for an earlier query.
	''' </summary>
	Public Overrides Sub FlushData()
		' Setting the reference to Nothing is enough: the Where property sees Nothing and builds a
		' new WhereClause on its next read. Without this, the old WhereClause would keep returning
		' the WhereParameter objects it cached earlier.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		' The base flushing runs only after both clause fields have been cleared, so no clause
		' object made before the flush is still held by this entity afterwards.
		MyBase.FlushData()
	End Sub
	#Region "LoadAll Methods"
	'=================================================================
	'  	Public Function LoadAll() As Boolean
	'=================================================================
	'  Loads all of the records in the database
	'=================================================================
	Public Function LoadAll() As Boolean

    	' Stays Nothing because the all-rows procedure is called with no arguments. LoadFromSql
    	' receives Nothing rather than an empty ListDictionary.
    	Dim parameters As ListDictionary = nothing
    	
    	
		' The procedure name is the SchemaStoredProcedure text followed by
		' proc_entradasmercancia_encabezadoLoadAll, with the whole string wrapped in one pair of
		' square brackets. It runs as CommandType.StoredProcedure, and the Boolean result is
		' whatever LoadFromSql returns for that call.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_entradasmercancia_encabezadoLoadAll]", parameters, CommandType.StoredProcedure)

	End Function

	#End Region	
	
	#Region "LoadByPrimaryKey Methods"		
	'=================================================================
	'  	Public Function LoadByPrimaryKey() As Boolean
	'=================================================================
	'  Loads a single row via the primary key
	'=================================================================
	Public Overridable Function LoadByPrimaryKey(Numero As String) As Boolean

		' A new ListDictionary is made on each call to carry the single key argument, so no
		' argument list is shared between loads.
		Dim parameters As ListDictionary = New ListDictionary()
		' The key is the SqlParameter from Parameters.Numero, named @Numero, of type Char and size
		' 12; the value is the caller's string. Parameters.Numero builds a new SqlParameter on
		' every read, so this object is not tied to any command built earlier.
		parameters.Add(_entradasmercancia_encabezado.Parameters.Numero, Numero)

		
		' Uses the same name pattern as LoadAll, ending in LoadByPrimaryKey. Which rows come back
		' depends wholly on that procedure, and the Boolean is LoadFromSql's result.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_entradasmercancia_encabezadoLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#End Region
	

	#Region "Properties" 
		''' <summary>
		''' The typed accessors read and write the named column of the entity's current row through
		''' the base Get and Set helpers. Numero is also the only column bound to the delete command
		''' and the only argument of LoadByPrimaryKey.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		''' <summary>
		''' An Integer column read with GetInteger and written with SetInteger. Its text form,
		''' s_Espera, goes through the integer-as-string helpers further down.
		''' </summary>
		Public Overridable Property Espera As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Espera)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Espera, Value)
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

		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		''' <summary>
		''' A DateTime column. Callers that must tell a null date apart from a real one can read
		''' s_Fecha, which returns String.Empty when the column is null.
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

		Public Overridable Property Factura As String
			Get
				Return MyBase.GetString(ColumnNames.Factura)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Factura, Value)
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

		Public Overridable Property Bodega As String
			Get
				Return MyBase.GetString(ColumnNames.Bodega)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Bodega, Value)
			End Set
		End Property

		''' <summary>
		''' A Decimal column handled by GetDecimal and SetDecimal. Descuento, Iva, Retefuente,
		''' Anticipoiva, Retencionica, RETENCIONIVA and BASEIVA follow the same decimal pattern.
		''' </summary>
		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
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

		Public Overridable Property Iva As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Iva)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Iva, Value)
			End Set
		End Property

		Public Overridable Property Codigoretencion As String
			Get
				Return MyBase.GetString(ColumnNames.Codigoretencion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Codigoretencion, Value)
			End Set
		End Property

		Public Overridable Property Retefuente As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Retefuente)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Retefuente, Value)
			End Set
		End Property

		Public Overridable Property Anticipoiva As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Anticipoiva)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Anticipoiva, Value)
			End Set
		End Property

		Public Overridable Property Retencionica As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Retencionica)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Retencionica, Value)
			End Set
		End Property

		''' <summary>
		''' From here on, the names in ColumnNames are upper-case and identical to the property
		''' names. The earlier columns, by contrast, have lower-case database names.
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

		Public Overridable Property TRASLADO_PYG As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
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

		Public Overridable Property DOCUMENTO As String
			Get
				Return MyBase.GetString(ColumnNames.DOCUMENTO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DOCUMENTO, Value)
			End Set
		End Property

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


	#End Region  

	#Region "String Properties" 

		''' <summary>
		''' The string-typed twin of Numero. Reading returns String.Empty for a null column, and
		''' writing String.Empty stores a database null. For example, s_Numero = "" makes
		''' IsColumnNull("numero") true, and a later read of s_Numero yields "" again, so null and
		''' empty text cannot be told apart through this property.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				' The null test comes first, so the text conversion helper is reached only for a
				' non-null column; a null column short-circuits to String.Empty.
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				' VB's = operator treats Nothing as equal to an empty string. Assigning Nothing to
				' s_Numero therefore also takes this branch and nulls the column, without ever
				' reaching SetStringAsString.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' Non-empty text goes through SetStringAsString, and the value that call
					' returns is then assigned through the typed Numero setter. That setter writes
					' the column again with SetString, so the last write into the row is the one
					' from the typed setter.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Uses the same null-to-empty scheme for an Integer column. A non-null value is rendered
		''' by GetIntegerAsString, and non-empty text is handed to SetIntegerAsString, whose parsing
		''' rules belong to the base class.
		''' </summary>
		Public Overridable Property s_Espera As String
			Get
				If Me.IsColumnNull(ColumnNames.Espera) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Espera)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Espera)
				Else
					' The Integer returned by the helper is what finally reaches the column,
					' through the Espera setter.
					Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)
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

		''' <summary>
		''' Dates move as text through GetDateTimeAsString and SetDateTimeAsString, so the text
		''' format is set by those base helpers and not by this class.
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
				If String.Empty = value Then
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Vencimiento)
				Else
					Me.Vencimiento = MyBase.SetDateTimeAsString(ColumnNames.Vencimiento, Value)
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
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Factura)
				Else
					Me.Factura = MyBase.SetStringAsString(ColumnNames.Factura, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Nit)
				Else
					Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Bodega As String
			Get
				If Me.IsColumnNull(ColumnNames.Bodega) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Bodega)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Bodega)
				Else
					Me.Bodega = MyBase.SetStringAsString(ColumnNames.Bodega, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text round-trip: a read gives GetDecimalAsString of the stored value, and a
		''' write of String.Empty or Nothing nulls the column. Any other text is converted by
		''' SetDecimalAsString before it reaches Valor.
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
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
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

		Public Overridable Property s_Iva As String
			Get
				If Me.IsColumnNull(ColumnNames.Iva) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Iva)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Iva)
				Else
					Me.Iva = MyBase.SetDecimalAsString(ColumnNames.Iva, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Codigoretencion As String
			Get
				If Me.IsColumnNull(ColumnNames.Codigoretencion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Codigoretencion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Codigoretencion)
				Else
					Me.Codigoretencion = MyBase.SetStringAsString(ColumnNames.Codigoretencion, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Retefuente As String
			Get
				If Me.IsColumnNull(ColumnNames.Retefuente) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Retefuente)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Retefuente)
				Else
					Me.Retefuente = MyBase.SetDecimalAsString(ColumnNames.Retefuente, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Anticipoiva As String
			Get
				If Me.IsColumnNull(ColumnNames.Anticipoiva) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Anticipoiva)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Anticipoiva)
				Else
					Me.Anticipoiva = MyBase.SetDecimalAsString(ColumnNames.Anticipoiva, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Retencionica As String
			Get
				If Me.IsColumnNull(ColumnNames.Retencionica) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Retencionica)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Retencionica)
				Else
					Me.Retencionica = MyBase.SetDecimalAsString(ColumnNames.Retencionica, Value)
				End If
			End Set
		End Property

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

		''' <summary>
		''' TRASLADO_PYG is an Integer column like Espera and Anulado, so it uses the same
		''' integer-as-string helpers.
		''' </summary>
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
		''' The last of the s_ properties. Each of the 24 columns in ColumnNames has exactly one s_
		''' property, and StringPropertyNames lists their names.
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
    ''' Builds filter conditions for a dynamic query on the owning entity. Each column property
    ''' returns a WhereParameter that is already registered with the entity's Query, so the caller
    ''' only configures the returned object and adds nothing to the Query itself.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' Holds the entity as a BusinessEntity so that the nested TearOffWhereParameter can reach
        ''' its Query through the _entity field.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Created on first use and reused afterwards. The tear-off object keeps no per-column
		''' state, so one instance per clause is enough.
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
	
        ''' <summary>
        ''' Uncached column accessors: every read creates a new WhereParameter and adds it to the
        ''' Query. Reading TearOff.Fecha twice therefore registers two conditions on fecha, which is
        ''' how two bounds on one column can be expressed. The cached Fecha on WhereClause would
        ''' hand back the same object both times.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
		
	
			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' Registration happens inside the getter, so merely reading this property adds
					' a condition to the Query, even if the caller never sets a value on it.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Espera() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Mes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Vencimiento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Vencimiento, Parameters.Vencimiento, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Bodega() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Bodega, Parameters.Bodega, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Descuento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Iva() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Iva, Parameters.Iva, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Codigoretencion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Codigoretencion, Parameters.Codigoretencion, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Retefuente() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Retefuente, Parameters.Retefuente, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anticipoiva() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anticipoiva, Parameters.Anticipoiva, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Retencionica() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Retencionica, Parameters.Retencionica, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property RETENCIONIVA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RETENCIONIVA, Parameters.RETENCIONIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BASEIVA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BASEIVA, Parameters.BASEIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DOCUMENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO, WhereParameter.Operand.Equal)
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


			''' <summary>
			''' Back-reference that every property above uses to reach _clause._entity.Query. A
			''' nested VB class may read the private _entity field of its enclosing WhereClause.
			''' </summary>
			Private _clause as WhereClause
		End Class
	
		''' <summary>
		''' Cached accessor: the first read goes through TearOff, which creates and registers the
		''' parameter, and later reads return that same object without adding another condition. For
		''' example, reading Where.Numero three times leaves a single numero condition in the Query.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				' Nothing marks a column not yet used in this clause; WhereClauseReset sets every
				' cache field back to Nothing.
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Espera() As WhereParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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

		Public ReadOnly Property Factura() As WhereParameter 
			Get
				If _Factura_W Is Nothing Then
					_Factura_W = TearOff.Factura
				End If
				Return _Factura_W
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

		Public ReadOnly Property Bodega() As WhereParameter 
			Get
				If _Bodega_W Is Nothing Then
					_Bodega_W = TearOff.Bodega
				End If
				Return _Bodega_W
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

		Public ReadOnly Property Descuento() As WhereParameter 
			Get
				If _Descuento_W Is Nothing Then
					_Descuento_W = TearOff.Descuento
				End If
				Return _Descuento_W
			End Get
		End Property

		Public ReadOnly Property Iva() As WhereParameter 
			Get
				If _Iva_W Is Nothing Then
					_Iva_W = TearOff.Iva
				End If
				Return _Iva_W
			End Get
		End Property

		Public ReadOnly Property Codigoretencion() As WhereParameter 
			Get
				If _Codigoretencion_W Is Nothing Then
					_Codigoretencion_W = TearOff.Codigoretencion
				End If
				Return _Codigoretencion_W
			End Get
		End Property

		Public ReadOnly Property Retefuente() As WhereParameter 
			Get
				If _Retefuente_W Is Nothing Then
					_Retefuente_W = TearOff.Retefuente
				End If
				Return _Retefuente_W
			End Get
		End Property

		Public ReadOnly Property Anticipoiva() As WhereParameter 
			Get
				If _Anticipoiva_W Is Nothing Then
					_Anticipoiva_W = TearOff.Anticipoiva
				End If
				Return _Anticipoiva_W
			End Get
		End Property

		Public ReadOnly Property Retencionica() As WhereParameter 
			Get
				If _Retencionica_W Is Nothing Then
					_Retencionica_W = TearOff.Retencionica
				End If
				Return _Retencionica_W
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

		Public ReadOnly Property ZONA() As WhereParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		''' <summary>
		''' One cache field per column, each starting as Nothing. A field is filled the first time
		''' its property is read and cleared by WhereClauseReset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Vencimiento_W As WhereParameter = Nothing
		Private _Factura_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Bodega_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Descuento_W As WhereParameter = Nothing
		Private _Iva_W As WhereParameter = Nothing
		Private _Codigoretencion_W As WhereParameter = Nothing
		Private _Retefuente_W As WhereParameter = Nothing
		Private _Anticipoiva_W As WhereParameter = Nothing
		Private _Retencionica_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _RETENCIONIVA_W As WhereParameter = Nothing
		Private _BASEIVA_W As WhereParameter = Nothing
		Private _DOCUMENTO_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing


		''' <summary>
		''' Resets in two halves that must go together: the per-column caches go back to Nothing,
		''' and the Query's where parameters are flushed. Flushing alone would leave cached objects
		''' that Where.X keeps returning without re-adding them, so later conditions on those
		''' columns would never reach the Query. Clearing the caches alone would leave the old
		''' conditions in the Query.
		''' </summary>
		Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Espera_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Fecha_W = Nothing
		_Vencimiento_W = Nothing
		_Factura_W = Nothing
		_Nit_W = Nothing
		_Bodega_W = Nothing
		_Valor_W = Nothing
		_Descuento_W = Nothing
		_Iva_W = Nothing
		_Codigoretencion_W = Nothing
		_Retefuente_W = Nothing
		_Anticipoiva_W = Nothing
		_Retencionica_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_RETENCIONIVA_W = Nothing
		_BASEIVA_W = Nothing
		_DOCUMENTO_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
				' This call removes conditions from the entity's Query itself. Conditions made
				' directly through TearOff have no cache field, so this call is what clears them.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Builds one WhereClause per entity, lazily. FlushData sets the backing field to Nothing, so
    ''' the next read starts with empty caches.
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
    ''' Set to Nothing by FlushData as well as starting out that way; only the Where property fills
    ''' it.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing		
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate queries. Its properties create AggregateParameter objects
    ''' registered through Query.AddAggregateParameter instead of where conditions, with the same
    ''' split between caching and tear-off.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Created lazily and kept for the life of this AggregateClause, like the TearOff on the
		''' where side.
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
        ''' Uncached aggregate accessors: each read builds a new AggregateParameter from the column
        ''' name and a new SqlParameter, then registers it at once. Reading one column twice here
        ''' therefore adds two aggregates on it.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
		
	
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
				' Registration with the Query happens on every read, as it does on the where
				' tear-off.
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Espera() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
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

		Public ReadOnly Property Factura() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Factura, Parameters.Factura)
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

		Public ReadOnly Property Bodega() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Bodega, Parameters.Bodega)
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

		Public ReadOnly Property Descuento() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descuento, Parameters.Descuento)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Iva() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Iva, Parameters.Iva)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Codigoretencion() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Codigoretencion, Parameters.Codigoretencion)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Retefuente() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Retefuente, Parameters.Retefuente)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Anticipoiva() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anticipoiva, Parameters.Anticipoiva)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Retencionica() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Retencionica, Parameters.Retencionica)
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

		Public ReadOnly Property RETENCIONIVA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RETENCIONIVA, Parameters.RETENCIONIVA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property BASEIVA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BASEIVA, Parameters.BASEIVA)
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


			''' <summary>
			''' Back-reference that the tear-off properties use to reach the entity's Query through
			''' _clause._entity.
			''' </summary>
			Private _clause as AggregateClause
		End Class
	
		''' <summary>
		''' Cached aggregate accessor: the first read creates and registers through TearOff, and
		''' later reads return the same object. Reading Aggregate.Numero twice therefore yields one
		''' aggregate on numero.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Espera() As AggregateParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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

		Public ReadOnly Property Factura() As AggregateParameter 
			Get
				If _Factura_W Is Nothing Then
					_Factura_W = TearOff.Factura
				End If
				Return _Factura_W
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

		Public ReadOnly Property Bodega() As AggregateParameter 
			Get
				If _Bodega_W Is Nothing Then
					_Bodega_W = TearOff.Bodega
				End If
				Return _Bodega_W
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

		Public ReadOnly Property Descuento() As AggregateParameter 
			Get
				If _Descuento_W Is Nothing Then
					_Descuento_W = TearOff.Descuento
				End If
				Return _Descuento_W
			End Get
		End Property

		Public ReadOnly Property Iva() As AggregateParameter 
			Get
				If _Iva_W Is Nothing Then
					_Iva_W = TearOff.Iva
				End If
				Return _Iva_W
			End Get
		End Property

		Public ReadOnly Property Codigoretencion() As AggregateParameter 
			Get
				If _Codigoretencion_W Is Nothing Then
					_Codigoretencion_W = TearOff.Codigoretencion
				End If
				Return _Codigoretencion_W
			End Get
		End Property

		Public ReadOnly Property Retefuente() As AggregateParameter 
			Get
				If _Retefuente_W Is Nothing Then
					_Retefuente_W = TearOff.Retefuente
				End If
				Return _Retefuente_W
			End Get
		End Property

		Public ReadOnly Property Anticipoiva() As AggregateParameter 
			Get
				If _Anticipoiva_W Is Nothing Then
					_Anticipoiva_W = TearOff.Anticipoiva
				End If
				Return _Anticipoiva_W
			End Get
		End Property

		Public ReadOnly Property Retencionica() As AggregateParameter 
			Get
				If _Retencionica_W Is Nothing Then
					_Retencionica_W = TearOff.Retencionica
				End If
				Return _Retencionica_W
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

		Public ReadOnly Property ZONA() As AggregateParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		''' <summary>
		''' Aggregate-side caches. They share their names with the where-side fields but belong to
		''' AggregateClause, so resetting one clause leaves the other untouched.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Vencimiento_W As AggregateParameter = Nothing
		Private _Factura_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Bodega_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Descuento_W As AggregateParameter = Nothing
		Private _Iva_W As AggregateParameter = Nothing
		Private _Codigoretencion_W As AggregateParameter = Nothing
		Private _Retefuente_W As AggregateParameter = Nothing
		Private _Anticipoiva_W As AggregateParameter = Nothing
		Private _Retencionica_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _RETENCIONIVA_W As AggregateParameter = Nothing
		Private _BASEIVA_W As AggregateParameter = Nothing
		Private _DOCUMENTO_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing


		''' <summary>
		''' Uses the same two-part reset as WhereClauseReset: clear the caches and flush the Query's
		''' aggregate parameters. That way neither stale cached objects nor old aggregates carry
		''' over into the next query.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Espera_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Fecha_W = Nothing
		_Vencimiento_W = Nothing
		_Factura_W = Nothing
		_Nit_W = Nothing
		_Bodega_W = Nothing
		_Valor_W = Nothing
		_Descuento_W = Nothing
		_Iva_W = Nothing
		_Codigoretencion_W = Nothing
		_Retefuente_W = Nothing
		_Anticipoiva_W = Nothing
		_Retencionica_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_RETENCIONIVA_W = Nothing
		_BASEIVA_W = Nothing
		_DOCUMENTO_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
				' Also removes aggregates added through TearOff, which have no cache field of
				' their own.
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' One AggregateClause per entity, created on its first read and dropped by FlushData.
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
		''' Supplies the command the base entity runs for new rows: a stored procedure whose name
		''' ends in Insert, with all 24 column parameters bound by CreateParameters. No connection
		''' is set here; the method only describes the call.
		''' </summary>
		Protected Overrides Function GetInsertCommand() As IDbCommand

			Dim cmd As SqlCommand = New SqlCommand()
			cmd.CommandType = CommandType.StoredProcedure
			' The name uses the same SchemaStoredProcedure prefix and bracket wrapping as the load
			' procedures.
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_entradasmercancia_encabezadoInsert]" 
		
			
			' The key is supplied from the row like any other column, and none of the parameters
			' is set up as an output parameter.
			CreateParameters(cmd)
		
			Return cmd
			
		End Function	
	
		''' <summary>
		''' Update uses the same parameter list as insert, so the Update procedure must accept all
		''' 24 parameters under the same names. The procedure itself decides which of them identify
		''' the row to change.
		''' </summary>
		Protected Overrides Function GetUpdateCommand() As IDbCommand

			Dim cmd As SqlCommand = New SqlCommand()
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_entradasmercancia_encabezadoUpdate]"
		
			
			CreateParameters(cmd)
		
			Return cmd
			
		End Function	
	
		Protected Overrides Function GetDeleteCommand() As IDbCommand

			Dim cmd As SqlCommand = New SqlCommand()
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_entradasmercancia_encabezadoDelete]" 
			
			Dim p As SqlParameter
			' Add returns the parameter it was given, so SourceColumn and SourceVersion are set on
			' the instance that now belongs to this command.
			p = cmd.Parameters.Add(Parameters.Numero)
			p.SourceColumn = ColumnNames.Numero
			' SourceVersion tells the data adapter which version of the row to draw the @Numero
			' value from.
			p.SourceVersion = DataRowVersion.Current

		
			Return cmd
		
		End Function	
	
		''' <summary>
		''' Adds one parameter per column, in ColumnNames order, for the insert and update commands.
		''' Each parameter comes from the Parameters class, which builds a new SqlParameter on every
		''' read. ADO.NET refuses to add a parameter that already belongs to another collection, and
		''' the fresh instances are what let insert and update commands exist side by side.
		''' </summary>
		Private Sub CreateParameters(ByVal cmd As SqlCommand)
		
			Dim p As SqlParameter
			p = cmd.Parameters.Add(Parameters.Numero)
			' SourceColumn names the row column whose value fills the parameter when a data
			' adapter runs the command. It must match ColumnNames exactly; here that is numero, in
			' lower case.
			p.SourceColumn = ColumnNames.Numero
			' Current means the row's present values are sent, including edits made since it was
			' loaded.
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Espera)
			p.SourceColumn = ColumnNames.Espera
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Mes)
			p.SourceColumn = ColumnNames.Mes
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Anulado)
			p.SourceColumn = ColumnNames.Anulado
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Fecha)
			p.SourceColumn = ColumnNames.Fecha
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Vencimiento)
			p.SourceColumn = ColumnNames.Vencimiento
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Factura)
			p.SourceColumn = ColumnNames.Factura
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Nit)
			p.SourceColumn = ColumnNames.Nit
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Bodega)
			p.SourceColumn = ColumnNames.Bodega
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Valor)
			p.SourceColumn = ColumnNames.Valor
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Descuento)
			p.SourceColumn = ColumnNames.Descuento
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Iva)
			p.SourceColumn = ColumnNames.Iva
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Codigoretencion)
			p.SourceColumn = ColumnNames.Codigoretencion
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Retefuente)
			p.SourceColumn = ColumnNames.Retefuente
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Anticipoiva)
			p.SourceColumn = ColumnNames.Anticipoiva
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Retencionica)
			p.SourceColumn = ColumnNames.Retencionica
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

			' ZONA closes the list. A new column would need a block here, as well as its own
			' Parameters and ColumnNames entries, before its value reached the insert and update
			' procedures.
			p = cmd.Parameters.Add(Parameters.ZONA)
			p.SourceColumn = ColumnNames.ZONA
			p.SourceVersion = DataRowVersion.Current

		End Sub	
	

#Region "Parameters"
    ''' <summary>
    ''' Factory for SqlParameter objects, one property per column, used by the load, where,
    ''' aggregate and save code. Each read returns a new instance, so no two commands or query
    ''' parameters share one.
    ''' </summary>
    protected class Parameters 
		
			Public Shared ReadOnly Property Numero() As SqlParameter
				Get
					Return new SqlParameter("@Numero", SqlDbType.Char, 12)
				End Get
			End Property

			Public Shared ReadOnly Property Espera() As SqlParameter
				Get
					' Size 0 is given for the Int, DateTime and Decimal parameters, since these
					' fixed-size types take their length from the type itself.
					Return new SqlParameter("@Espera", SqlDbType.Int, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Mes() As SqlParameter
				Get
					Return new SqlParameter("@Mes", SqlDbType.Char, 6)
				End Get
			End Property

			Public Shared ReadOnly Property Anulado() As SqlParameter
				Get
					Return new SqlParameter("@Anulado", SqlDbType.Int, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Fecha() As SqlParameter
				Get
					Return new SqlParameter("@Fecha", SqlDbType.DateTime, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Vencimiento() As SqlParameter
				Get
					Return new SqlParameter("@Vencimiento", SqlDbType.DateTime, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Factura() As SqlParameter
				Get
					Return new SqlParameter("@Factura", SqlDbType.Char, 12)
				End Get
			End Property

			Public Shared ReadOnly Property Nit() As SqlParameter
				Get
					Return new SqlParameter("@Nit", SqlDbType.Char, 20)
				End Get
			End Property

			Public Shared ReadOnly Property Bodega() As SqlParameter
				Get
					Return new SqlParameter("@Bodega", SqlDbType.Char, 3)
				End Get
			End Property

			Public Shared ReadOnly Property Valor() As SqlParameter
				Get
					Return new SqlParameter("@Valor", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Descuento() As SqlParameter
				Get
					Return new SqlParameter("@Descuento", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Iva() As SqlParameter
				Get
					Return new SqlParameter("@Iva", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Codigoretencion() As SqlParameter
				Get
					Return new SqlParameter("@Codigoretencion", SqlDbType.Char, 2)
				End Get
			End Property

			Public Shared ReadOnly Property Retefuente() As SqlParameter
				Get
					Return new SqlParameter("@Retefuente", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Anticipoiva() As SqlParameter
				Get
					Return new SqlParameter("@Anticipoiva", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Retencionica() As SqlParameter
				Get
					Return new SqlParameter("@Retencionica", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property FECHACREACION() As SqlParameter
				Get
					Return new SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
				End Get
			End Property

			Public Shared ReadOnly Property CLAVEUSUARIO() As SqlParameter
				Get
					Return new SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
				End Get
			End Property

			Public Shared ReadOnly Property TRASLADO_PYG() As SqlParameter
				Get
					Return new SqlParameter("@TRASLADO_PYG", SqlDbType.Int, 0)
				End Get
			End Property

			Public Shared ReadOnly Property RETENCIONIVA() As SqlParameter
				Get
					Return new SqlParameter("@RETENCIONIVA", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property BASEIVA() As SqlParameter
				Get
					Return new SqlParameter("@BASEIVA", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property DOCUMENTO() As SqlParameter
				Get
					Return new SqlParameter("@DOCUMENTO", SqlDbType.Char, 12)
				End Get
			End Property

			Public Shared ReadOnly Property NUM_DOC_ESPERA() As SqlParameter
				Get
					' The only VarChar parameter; every other text parameter is a fixed-length
					' Char.
					Return new SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
				End Get
			End Property

			Public Shared ReadOnly Property ZONA() As SqlParameter
				Get
					Return new SqlParameter("@ZONA", SqlDbType.Char, 3)
				End Get
			End Property


    End Class
#End Region	

#Region "ColumnNames"
    ''' <summary>
    ''' Database column names, as passed to the row helpers and used as SourceColumn. The first
    ''' sixteen are lower-case and the last eight upper-case, so property names differ from column
    ''' names only in the first group.
    ''' </summary>
    Public class ColumnNames
		
        Public Const Numero As String = "numero"
        Public Const Espera As String = "espera"
        Public Const Mes As String = "mes"
        Public Const Anulado As String = "anulado"
        Public Const Fecha As String = "fecha"
        Public Const Vencimiento As String = "vencimiento"
        Public Const Factura As String = "factura"
        Public Const Nit As String = "nit"
        Public Const Bodega As String = "bodega"
        Public Const Valor As String = "valor"
        Public Const Descuento As String = "descuento"
        Public Const Iva As String = "iva"
        Public Const Codigoretencion As String = "codigoretencion"
        Public Const Retefuente As String = "retefuente"
        Public Const Anticipoiva As String = "anticipoiva"
        Public Const Retencionica As String = "retencionica"
        Public Const FECHACREACION As String = "FECHACREACION"
        Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
        Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
        Public Const RETENCIONIVA As String = "RETENCIONIVA"
        Public Const BASEIVA As String = "BASEIVA"
        Public Const DOCUMENTO As String = "DOCUMENTO"
        Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
        Public Const ZONA As String = "ZONA"

		''' <summary>
		''' Maps a column name to its property name through a shared Hashtable built on the first
		''' call. Lookup is case-sensitive with the default Hashtable comparer:
		''' ToPropertyName("numero") gives "Numero", ToPropertyName("Numero") gives Nothing, and
		''' ToPropertyName("ZONA") gives "ZONA".
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' Fills the table on first use only; later calls reuse the same shared instance.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Numero) = _entradasmercancia_encabezado.PropertyNames.Numero
				ht(Espera) = _entradasmercancia_encabezado.PropertyNames.Espera
				ht(Mes) = _entradasmercancia_encabezado.PropertyNames.Mes
				ht(Anulado) = _entradasmercancia_encabezado.PropertyNames.Anulado
				ht(Fecha) = _entradasmercancia_encabezado.PropertyNames.Fecha
				ht(Vencimiento) = _entradasmercancia_encabezado.PropertyNames.Vencimiento
				ht(Factura) = _entradasmercancia_encabezado.PropertyNames.Factura
				ht(Nit) = _entradasmercancia_encabezado.PropertyNames.Nit
				ht(Bodega) = _entradasmercancia_encabezado.PropertyNames.Bodega
				ht(Valor) = _entradasmercancia_encabezado.PropertyNames.Valor
				ht(Descuento) = _entradasmercancia_encabezado.PropertyNames.Descuento
				ht(Iva) = _entradasmercancia_encabezado.PropertyNames.Iva
				ht(Codigoretencion) = _entradasmercancia_encabezado.PropertyNames.Codigoretencion
				ht(Retefuente) = _entradasmercancia_encabezado.PropertyNames.Retefuente
				ht(Anticipoiva) = _entradasmercancia_encabezado.PropertyNames.Anticipoiva
				ht(Retencionica) = _entradasmercancia_encabezado.PropertyNames.Retencionica
				ht(FECHACREACION) = _entradasmercancia_encabezado.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _entradasmercancia_encabezado.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _entradasmercancia_encabezado.PropertyNames.TRASLADO_PYG
				ht(RETENCIONIVA) = _entradasmercancia_encabezado.PropertyNames.RETENCIONIVA
				ht(BASEIVA) = _entradasmercancia_encabezado.PropertyNames.BASEIVA
				ht(DOCUMENTO) = _entradasmercancia_encabezado.PropertyNames.DOCUMENTO
				ht(NUM_DOC_ESPERA) = _entradasmercancia_encabezado.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _entradasmercancia_encabezado.PropertyNames.ZONA

			End If			
			' An unknown name finds no entry, so the Hashtable returns Nothing and CType passes it
			' through. Callers get Nothing rather than an exception.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by every instance of the class, and left as Nothing until the first call to
		''' ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
    End Class
#End Region	

#Region "PropertyNames"
    ''' <summary>
    ''' Names of the typed properties, each matching a property declared above. They are the values
    ''' returned by ToPropertyName and the keys looked up by ToColumnName.
    ''' </summary>
    Public class PropertyNames
		
        Public Const Numero As String = "Numero"
        Public Const Espera As String = "Espera"
        Public Const Mes As String = "Mes"
        Public Const Anulado As String = "Anulado"
        Public Const Fecha As String = "Fecha"
        Public Const Vencimiento As String = "Vencimiento"
        Public Const Factura As String = "Factura"
        Public Const Nit As String = "Nit"
        Public Const Bodega As String = "Bodega"
        Public Const Valor As String = "Valor"
        Public Const Descuento As String = "Descuento"
        Public Const Iva As String = "Iva"
        Public Const Codigoretencion As String = "Codigoretencion"
        Public Const Retefuente As String = "Retefuente"
        Public Const Anticipoiva As String = "Anticipoiva"
        Public Const Retencionica As String = "Retencionica"
        Public Const FECHACREACION As String = "FECHACREACION"
        Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
        Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
        Public Const RETENCIONIVA As String = "RETENCIONIVA"
        Public Const BASEIVA As String = "BASEIVA"
        Public Const DOCUMENTO As String = "DOCUMENTO"
        Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
        Public Const ZONA As String = "ZONA"

		''' <summary>
		''' The reverse of ToPropertyName, with its own lazily filled shared Hashtable.
		''' ToColumnName("Valor") gives "valor", while ToColumnName("valor") gives Nothing because
		''' the keys are the capitalised property names.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Numero) = _entradasmercancia_encabezado.ColumnNames.Numero
				ht(Espera) = _entradasmercancia_encabezado.ColumnNames.Espera
				ht(Mes) = _entradasmercancia_encabezado.ColumnNames.Mes
				ht(Anulado) = _entradasmercancia_encabezado.ColumnNames.Anulado
				ht(Fecha) = _entradasmercancia_encabezado.ColumnNames.Fecha
				ht(Vencimiento) = _entradasmercancia_encabezado.ColumnNames.Vencimiento
				ht(Factura) = _entradasmercancia_encabezado.ColumnNames.Factura
				ht(Nit) = _entradasmercancia_encabezado.ColumnNames.Nit
				ht(Bodega) = _entradasmercancia_encabezado.ColumnNames.Bodega
				ht(Valor) = _entradasmercancia_encabezado.ColumnNames.Valor
				ht(Descuento) = _entradasmercancia_encabezado.ColumnNames.Descuento
				ht(Iva) = _entradasmercancia_encabezado.ColumnNames.Iva
				ht(Codigoretencion) = _entradasmercancia_encabezado.ColumnNames.Codigoretencion
				ht(Retefuente) = _entradasmercancia_encabezado.ColumnNames.Retefuente
				ht(Anticipoiva) = _entradasmercancia_encabezado.ColumnNames.Anticipoiva
				ht(Retencionica) = _entradasmercancia_encabezado.ColumnNames.Retencionica
				ht(FECHACREACION) = _entradasmercancia_encabezado.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _entradasmercancia_encabezado.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _entradasmercancia_encabezado.ColumnNames.TRASLADO_PYG
				ht(RETENCIONIVA) = _entradasmercancia_encabezado.ColumnNames.RETENCIONIVA
				ht(BASEIVA) = _entradasmercancia_encabezado.ColumnNames.BASEIVA
				ht(DOCUMENTO) = _entradasmercancia_encabezado.ColumnNames.DOCUMENTO
				ht(NUM_DOC_ESPERA) = _entradasmercancia_encabezado.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _entradasmercancia_encabezado.ColumnNames.ZONA

			End If
			
			' A missing key yields Nothing here too, so a misspelt property name shows up later as
			' a Nothing column name rather than failing here.
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Kept separate from the ColumnNames table even though both are named ht; each class fills
		''' only its own.
		''' </summary>
		Shared Private ht As Hashtable = Nothing				
    End Class
#End Region	

#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ text properties. Unlike the other two name classes, it has no lookup
    ''' function, so any mapping to these names is left to the caller.
    ''' </summary>
    Public class StringPropertyNames
		
        ''' <summary>
        ''' Each value is the property name prefixed with s_, matching one of the s_ properties
        ''' declared above.
        ''' </summary>
        Public Const Numero As String = "s_Numero"
        Public Const Espera As String = "s_Espera"
        Public Const Mes As String = "s_Mes"
        Public Const Anulado As String = "s_Anulado"
        Public Const Fecha As String = "s_Fecha"
        Public Const Vencimiento As String = "s_Vencimiento"
        Public Const Factura As String = "s_Factura"
        Public Const Nit As String = "s_Nit"
        Public Const Bodega As String = "s_Bodega"
        Public Const Valor As String = "s_Valor"
        Public Const Descuento As String = "s_Descuento"
        Public Const Iva As String = "s_Iva"
        Public Const Codigoretencion As String = "s_Codigoretencion"
        Public Const Retefuente As String = "s_Retefuente"
        Public Const Anticipoiva As String = "s_Anticipoiva"
        Public Const Retencionica As String = "s_Retencionica"
        Public Const FECHACREACION As String = "s_FECHACREACION"
        Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
        Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
        Public Const RETENCIONIVA As String = "s_RETENCIONIVA"
        Public Const BASEIVA As String = "s_BASEIVA"
        Public Const DOCUMENTO As String = "s_DOCUMENTO"
        Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
        Public Const ZONA As String = "s_ZONA"

    End Class
#End Region	
	
End Class
