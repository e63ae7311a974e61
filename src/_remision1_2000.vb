#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Base entity for table remision1_2000. It is MustInherit, so callers use a derived class. Columns
''' are read and written through the inherited row accessors, and loading and saving go through the
''' remision1_2000 stored procedures.
''' </summary>
Public MustInherit Class _remision1_2000
    Inherits SqlClientEntity

		''' <summary>
		''' The constructor sets both names on every instance of a derived class before the derived
		''' constructor body runs. So the table name is already in place when any derived member
		''' loads or queries.
		''' </summary>
		Public Sub New() 
			' QuerySource and MappingName both name the same table.
			Me.QuerySource = "remision1_2000"
			Me.MappingName = "remision1_2000"
		End Sub


#Region "Standard Persistence"

    ''' <summary>
    ''' This override only forwards to the base. A derived class that overrides AddNew again should
    ''' still call MyBase.AddNew, so the base's work is not skipped.
    ''' </summary>
    Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub


	''' <summary>
	''' Dropping the cached clauses makes the next Where or Aggregate access build new ones. If they
	''' were kept, their named properties would keep handing back parameter objects created before
	''' the flush.
	''' </summary>
	Public Overrides Sub FlushData()
		' Only the two holder fields are dropped here. A WhereClause that a caller fetched earlier
		' still points at this entity and keeps its own cached parameter fields.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		' The base flush runs after both holders are set to Nothing. Any Where or Aggregate read
		' after this call creates a new clause object.
		MyBase.FlushData()
	End Sub

		
	''' <summary>
	''' The procedure takes no parameters, so Nothing is passed instead of a parameter list.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parms As ListDictionary = Nothing
		
	
		' The schema prefix and the procedure name sit inside a single pair of brackets.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_remision1_2000LoadAll]", parms)
		
	End Function

	''' <summary>
	''' Loads by Numero, the only key column; the value is sent as a Char parameter of size 12.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		' A new ListDictionary is built on each call. Its key comes from Parameters.Numero, which
		' makes a new SqlParameter on every read, so two loads never share a parameter object.
		Dim parms As ListDictionary = New ListDictionary()
		' The SqlParameter object is the key and the caller's string is the value. LoadFromSql
		' receives the pair together, and the string is passed through unchanged.
		parms.Add(_remision1_2000.Parameters.Numero, Numero)

		
		
		' The Boolean that LoadFromSql returns is passed straight back to the caller. The
		' procedure name is bracketed the same way as in LoadAll.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_remision1_2000LoadByPrimaryKey]", parms)

	End Function

    #End Region	

	#Region "Properties" 

	''' <summary>
	''' Typed accessors pass straight to the base row accessors; the s_ properties below read and
	''' set NULL as empty text.
	''' </summary>
	Public Overridable Property Numero As String
		Get
			' This getter reads the column under the key "numero" from ColumnNames, so that exact
			' name must exist in the loaded row. For a column that may be NULL, s_Numero checks
			' IsColumnNull first and never calls this getter.
			Return MyBase.GetString(ColumnNames.Numero)
		End Get
		Set(ByVal Value As String)
			' The value goes to SetString as given. Unlike s_Numero, this setter has no
			' empty-string test, so assigning "" here does not store NULL.
			MyBase.SetString(ColumnNames.Numero, Value)
		End Set
	End Property

	''' <summary>
	''' This column's key is "mes". When saved, it travels in a Char parameter of size 6.
	''' </summary>
	Public Overridable Property Mes As String
		Get
			Return MyBase.GetString(ColumnNames.Mes)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Mes, Value)
		End Set
	End Property

	''' <summary>
	''' The column is read and written as a VB Integer. It is saved through a SqlDbType.Int
	''' parameter, which has the same 32-bit range.
	''' </summary>
	Public Overridable Property Anulado As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Anulado)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Anulado, Value)
		End Set
	End Property

	''' <summary>
	''' Same Integer handling as Anulado, under the column key "espera".
	''' </summary>
	Public Overridable Property Espera As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Espera)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Espera, Value)
		End Set
	End Property

	''' <summary>
	''' This DateTime is saved as SqlDbType.DateTime. That SQL type starts in the year 1753, so a
	''' .NET DateTime.MinValue, in the year 1, lies outside its range.
	''' </summary>
	Public Overridable Property Fecha As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property

	''' <summary>
	''' This column's key is "nit". It is saved through a Char parameter of size 20.
	''' </summary>
	Public Overridable Property Nit As String
		Get
			Return MyBase.GetString(ColumnNames.Nit)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Nit, Value)
		End Set
	End Property

	''' <summary>
	''' This column's key is "vendedor". It is saved through a Char parameter of size 4.
	''' </summary>
	Public Overridable Property Vendedor As String
		Get
			Return MyBase.GetString(ColumnNames.Vendedor)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Vendedor, Value)
		End Set
	End Property

	''' <summary>
	''' This Decimal column is saved through a SqlDbType.Decimal parameter. No precision or scale is
	''' set on that parameter.
	''' </summary>
	Public Overridable Property Valor As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Valor)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Valor, Value)
		End Set
	End Property

	''' <summary>
	''' Same Decimal handling as Valor, under the column key "descuento".
	''' </summary>
	Public Overridable Property Descuento As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Descuento)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Descuento, Value)
		End Set
	End Property

	''' <summary>
	''' Same Decimal handling as Valor, under the column key "iva".
	''' </summary>
	Public Overridable Property Iva As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Iva)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Iva, Value)
		End Set
	End Property

	''' <summary>
	''' This column's key is "bodega". It is saved through a Char parameter of size 3.
	''' </summary>
	Public Overridable Property Bodega As String
		Get
			Return MyBase.GetString(ColumnNames.Bodega)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Bodega, Value)
		End Set
	End Property

	''' <summary>
	''' Same DateTime handling and the same SQL range limit as Fecha, under the column key
	''' "vencimiento".
	''' </summary>
	Public Overridable Property Vencimiento As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Vencimiento)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Vencimiento, Value)
		End Set
	End Property

	''' <summary>
	''' This is the first uppercase column key, "FECHACREACION". The twelve keys above it are all
	''' lowercase.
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
	''' This column's key is "CLAVEUSUARIO". It is saved through a Char parameter of size 8.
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
	''' Same Integer handling as Anulado, under the uppercase key "TRASLADO_PYG".
	''' </summary>
	Public Overridable Property TRASLADO_PYG As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
		End Set
	End Property

	''' <summary>
	''' This column's key is "NUM_DOC_ESPERA". It is the only text column whose parameter is VarChar
	''' rather than Char.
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
	''' This column's key is "ZONA". It is saved through a Char parameter of size 3.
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
	''' This column's key is "OBSERVACIONES". It has the largest text parameter in the class, Char
	''' of size 98.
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
	''' This column's key is "DOCUMENTO". Its parameter has the same type and size as Numero, Char
	''' 12.
	''' </summary>
	Public Overridable Property DOCUMENTO As String
		Get
			Return MyBase.GetString(ColumnNames.DOCUMENTO)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.DOCUMENTO, Value)
		End Set
	End Property


	#End Region	

	#Region "String Properties" 

		Public Overridable Property s_Numero As String
			Get
				' A NULL column reads as an empty string without calling the typed getter.
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					' The text comes from the base's string conversion of the stored value. The
					' typed Numero getter is not used here.
					Return Me.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				' An empty string stores NULL instead of a value. So does Nothing, because VB
				' string equality treats Nothing as empty. Setting s_Numero = "" leaves the column
				' NULL, and reading it back gives "" again, so the text properties cannot tell
				' NULL from empty text. Every s_ setter below follows this rule.
				If String.Empty = value Then
					' SetColumnNull writes NULL directly. The typed Numero setter does not run on
					' this path, so an override of Numero in a derived class is skipped when the
					' column is cleared.
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' The converted value is assigned through the typed property, so an override
					' of Numero in a derived class also runs for text assignments. The same holds
					' for every s_ setter below.
					Me.Numero = Me.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The lowercase value in these setters is the Value parameter, since VB identifiers ignore
		''' case.
		''' </summary>
		Public Overridable Property s_Mes As String
			Get
				If Me.IsColumnNull(ColumnNames.Mes) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Mes)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					Me.Mes = Me.SetStringAsString(ColumnNames.Mes, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer columns follow the same NULL-as-empty rule. For example, after s_Anulado = "0"
		''' the column holds 0, and reading s_Anulado goes through GetIntegerAsString instead of
		''' returning "".
		''' </summary>
		Public Overridable Property s_Anulado As String
			Get
				If Me.IsColumnNull(ColumnNames.Anulado) Then
					Return String.Empty
				Else
					Return Me.GetIntegerAsString(ColumnNames.Anulado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Anulado)
				Else
					' SetIntegerAsString converts the text before the Anulado setter is called. So
					' non-numeric text is handled by that conversion, before any value reaches the
					' column.
					Me.Anulado = Me.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Espera As String
			Get
				If Me.IsColumnNull(ColumnNames.Espera) Then
					Return String.Empty
				Else
					Return Me.GetIntegerAsString(ColumnNames.Espera)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Espera)
				Else
					' The conversion happens first, then the Espera setter writes whatever that
					' conversion returns.
					Me.Espera = Me.SetIntegerAsString(ColumnNames.Espera, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					' The date is turned into text by the base formatter. The shape of that text
					' comes from there, not from this property.
					Return Me.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					' SetDateTimeAsString converts the text, then the Fecha setter stores the
					' result. For example, s_Fecha = "" stores NULL, while any non-empty text goes
					' through the conversion.
					Me.Fecha = Me.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Nit As String
			Get
				If Me.IsColumnNull(ColumnNames.Nit) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Nit)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Nit)
				Else
					Me.Nit = Me.SetStringAsString(ColumnNames.Nit, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Vendedor As String
			Get
				If Me.IsColumnNull(ColumnNames.Vendedor) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Vendedor)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Vendedor)
				Else
					Me.Vendedor = Me.SetStringAsString(ColumnNames.Vendedor, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Valor As String
			Get
				If Me.IsColumnNull(ColumnNames.Valor) Then
					Return String.Empty
				Else
					' A NULL decimal reads as "" rather than a formatted zero. A stored 0 and a
					' NULL can therefore be told apart here, unlike with the typed Valor getter.
					Return Me.GetDecimalAsString(ColumnNames.Valor)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					' For example, s_Valor = "" stores NULL, while s_Valor = "0" is converted and
					' written as 0 through the Valor setter.
					Me.Valor = Me.SetDecimalAsString(ColumnNames.Valor, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Descuento As String
			Get
				If Me.IsColumnNull(ColumnNames.Descuento) Then
					Return String.Empty
				Else
					Return Me.GetDecimalAsString(ColumnNames.Descuento)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Descuento)
				Else
					Me.Descuento = Me.SetDecimalAsString(ColumnNames.Descuento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Iva As String
			Get
				If Me.IsColumnNull(ColumnNames.Iva) Then
					Return String.Empty
				Else
					Return Me.GetDecimalAsString(ColumnNames.Iva)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Iva)
				Else
					Me.Iva = Me.SetDecimalAsString(ColumnNames.Iva, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Bodega As String
			Get
				If Me.IsColumnNull(ColumnNames.Bodega) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Bodega)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Bodega)
				Else
					Me.Bodega = Me.SetStringAsString(ColumnNames.Bodega, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Vencimiento As String
			Get
				If Me.IsColumnNull(ColumnNames.Vencimiento) Then
					Return String.Empty
				Else
					Return Me.GetDateTimeAsString(ColumnNames.Vencimiento)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Vencimiento)
				Else
					' Same conversion-then-typed-setter order as s_Fecha, so an override of
					' Vencimiento also runs for text input.
					Me.Vencimiento = Me.SetDateTimeAsString(ColumnNames.Vencimiento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_FECHACREACION As String
			Get
				If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
					Return String.Empty
				Else
					Return Me.GetDateTimeAsString(ColumnNames.FECHACREACION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FECHACREACION)
				Else
					Me.FECHACREACION = Me.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CLAVEUSUARIO As String
			Get
				If Me.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.CLAVEUSUARIO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
				Else
					Me.CLAVEUSUARIO = Me.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TRASLADO_PYG As String
			Get
				If Me.IsColumnNull(ColumnNames.TRASLADO_PYG) Then
					Return String.Empty
				Else
					Return Me.GetIntegerAsString(ColumnNames.TRASLADO_PYG)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
				Else
					' Same order as s_Anulado: the text is converted first, then the TRASLADO_PYG
					' setter stores the result.
					Me.TRASLADO_PYG = Me.SetIntegerAsString(ColumnNames.TRASLADO_PYG, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NUM_DOC_ESPERA As String
			Get
				If Me.IsColumnNull(ColumnNames.NUM_DOC_ESPERA) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.NUM_DOC_ESPERA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
				Else
					' This text column is saved as VarChar, unlike the Char columns around it. The
					' empty-text rule here is the same as for all the others.
					Me.NUM_DOC_ESPERA = Me.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ZONA As String
			Get
				If Me.IsColumnNull(ColumnNames.ZONA) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.ZONA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ZONA)
				Else
					Me.ZONA = Me.SetStringAsString(ColumnNames.ZONA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_OBSERVACIONES As String
			Get
				If Me.IsColumnNull(ColumnNames.OBSERVACIONES) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.OBSERVACIONES)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.OBSERVACIONES)
				Else
					Me.OBSERVACIONES = Me.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DOCUMENTO As String
			Get
				If Me.IsColumnNull(ColumnNames.DOCUMENTO) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.DOCUMENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DOCUMENTO)
				Else
					Me.DOCUMENTO = Me.SetStringAsString(ColumnNames.DOCUMENTO, Value)
				End If
			End Set
		End Property


	#End Region  
	
	#Region "Where Clause"
    ''' <summary>
    ''' Created on first use and kept until FlushData clears it.
    ''' </summary>
    Public ReadOnly Property Where() as WhereClause
        Get
            ' The clause is built with Me as its entity, so every condition it registers goes to
            ' this entity's Query.
            If Me._whereClause is Nothing then
                Me._whereClause = New WhereClause(Me)
            End If
            
            Return Me._whereClause
        End Get
    End Property

	
    ''' <summary>
    ''' FlushData sets this field to Nothing. WhereClauseReset does not: it keeps this object and
    ''' clears only the clause's cached parameters and the query's where parameters.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
	
	''' <summary>
	''' One per entity; holds at most one cached condition per column, plus the TearOff helper.
	''' </summary>
	Public Class WhereClause

        ''' <summary>
        ''' The entity is held as a BusinessEntity, so the clause reaches only members of that base,
        ''' such as Query, and nothing typed on _remision1_2000.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Every read of a TearOff property adds another condition that is not cached. Use it for a
        ''' second condition on one column, e.g. Where.Fecha for the lower bound of a date range and
        ''' Where.TearOff.Fecha for the upper bound.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                ' One TearOffWhereParameter per clause is enough. It holds only a back-reference,
                ' and each of its properties builds a fresh condition on every read.
                If _tearOff is Nothing then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

		''' <summary>
		''' The first read adds one condition on this column to the entity's query and caches it.
		''' Later reads return that same parameter, so repeated use of Where.Numero edits one
		''' condition instead of adding more. Every named column property below follows this
		''' pattern.
		''' </summary>
		Public ReadOnly Property Numero() as WhereParameter 
			Get
			' The Is Nothing test is what makes a reset take effect. After WhereClauseReset sets
			' the field to Nothing, the next read registers a new condition.
			If _Numero_W is Nothing Then
				' TearOff.Numero both builds and registers the condition. Storing its result here
				' is the only thing that stops later reads from registering more.
				_Numero_W = TearOff.Numero
			End If
			Return _Numero_W
			End Get
		End Property


		Public ReadOnly Property Mes() as WhereParameter 
			Get
			' Conditions on mes carry the Char 6 parameter from Parameters.Mes.
			If _Mes_W is Nothing Then
				_Mes_W = TearOff.Mes
			End If
			Return _Mes_W
			End Get
		End Property


		Public ReadOnly Property Anulado() as WhereParameter 
			Get
			If _Anulado_W is Nothing Then
				_Anulado_W = TearOff.Anulado
			End If
			Return _Anulado_W
			End Get
		End Property


		Public ReadOnly Property Espera() as WhereParameter 
			Get
			If _Espera_W is Nothing Then
				_Espera_W = TearOff.Espera
			End If
			Return _Espera_W
			End Get
		End Property


		Public ReadOnly Property Fecha() as WhereParameter 
			Get
			' For example, Where.Fecha twice yields one condition, not two. Where.Fecha followed
			' by Where.TearOff.Fecha yields two conditions on fecha.
			If _Fecha_W is Nothing Then
				_Fecha_W = TearOff.Fecha
			End If
			Return _Fecha_W
			End Get
		End Property


		Public ReadOnly Property Nit() as WhereParameter 
			Get
			If _Nit_W is Nothing Then
				_Nit_W = TearOff.Nit
			End If
			Return _Nit_W
			End Get
		End Property


		Public ReadOnly Property Vendedor() as WhereParameter 
			Get
			If _Vendedor_W is Nothing Then
				_Vendedor_W = TearOff.Vendedor
			End If
			Return _Vendedor_W
			End Get
		End Property


		Public ReadOnly Property Valor() as WhereParameter 
			Get
			' The condition on valor carries a Decimal parameter with no precision or scale set.
			If _Valor_W is Nothing Then
				_Valor_W = TearOff.Valor
			End If
			Return _Valor_W
			End Get
		End Property


		Public ReadOnly Property Descuento() as WhereParameter 
			Get
			If _Descuento_W is Nothing Then
				_Descuento_W = TearOff.Descuento
			End If
			Return _Descuento_W
			End Get
		End Property


		Public ReadOnly Property Iva() as WhereParameter 
			Get
			If _Iva_W is Nothing Then
				_Iva_W = TearOff.Iva
			End If
			Return _Iva_W
			End Get
		End Property


		Public ReadOnly Property Bodega() as WhereParameter 
			Get
			If _Bodega_W is Nothing Then
				_Bodega_W = TearOff.Bodega
			End If
			Return _Bodega_W
			End Get
		End Property


		Public ReadOnly Property Vencimiento() as WhereParameter 
			Get
			If _Vencimiento_W is Nothing Then
				_Vencimiento_W = TearOff.Vencimiento
			End If
			Return _Vencimiento_W
			End Get
		End Property


		Public ReadOnly Property FECHACREACION() as WhereParameter 
			Get
			' This condition uses the uppercase column name "FECHACREACION", taken as is from
			' ColumnNames.
			If _FECHACREACION_W is Nothing Then
				_FECHACREACION_W = TearOff.FECHACREACION
			End If
			Return _FECHACREACION_W
			End Get
		End Property


		Public ReadOnly Property CLAVEUSUARIO() as WhereParameter 
			Get
			If _CLAVEUSUARIO_W is Nothing Then
				_CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
			End If
			Return _CLAVEUSUARIO_W
			End Get
		End Property


		Public ReadOnly Property TRASLADO_PYG() as WhereParameter 
			Get
			If _TRASLADO_PYG_W is Nothing Then
				_TRASLADO_PYG_W = TearOff.TRASLADO_PYG
			End If
			Return _TRASLADO_PYG_W
			End Get
		End Property


		Public ReadOnly Property NUM_DOC_ESPERA() as WhereParameter 
			Get
			If _NUM_DOC_ESPERA_W is Nothing Then
				_NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
			End If
			Return _NUM_DOC_ESPERA_W
			End Get
		End Property


		Public ReadOnly Property ZONA() as WhereParameter 
			Get
			If _ZONA_W is Nothing Then
				_ZONA_W = TearOff.ZONA
			End If
			Return _ZONA_W
			End Get
		End Property


		Public ReadOnly Property OBSERVACIONES() as WhereParameter 
			Get
			If _OBSERVACIONES_W is Nothing Then
				_OBSERVACIONES_W = TearOff.OBSERVACIONES
			End If
			Return _OBSERVACIONES_W
			End Get
		End Property


		Public ReadOnly Property DOCUMENTO() as WhereParameter 
			Get
			If _DOCUMENTO_W is Nothing Then
				_DOCUMENTO_W = TearOff.DOCUMENTO
			End If
			Return _DOCUMENTO_W
			End Get
		End Property


		''' <summary>
		''' There is one slot per column, nineteen in all. A slot that is Nothing means no condition
		''' has been added for that column through the named property since the clause was created
		''' or last reset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Vendedor_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Descuento_W As WhereParameter = Nothing
		Private _Iva_W As WhereParameter = Nothing
		Private _Bodega_W As WhereParameter = Nothing
		Private _Vencimiento_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _DOCUMENTO_W As WhereParameter = Nothing

				''' <summary>
				''' Both steps are needed. Clearing the fields alone would leave the old conditions
				''' in the query. Flushing alone would leave the named properties returning
				''' parameters that are no longer in the query, so values set on them would have no
				''' effect.
				''' </summary>
				Public Sub WhereClauseReset()

		' All nineteen slots are cleared, whether or not they were ever read. A slot left set
		' would keep handing out a parameter that the query no longer holds.
		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Vendedor_W = Nothing
		_Valor_W = Nothing
		_Descuento_W = Nothing
		_Iva_W = Nothing
		_Bodega_W = Nothing
		_Vencimiento_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
		_OBSERVACIONES_W = Nothing
		_DOCUMENTO_W = Nothing
			' This runs after the slots are cleared. Conditions added through TearOff have no slot
			' here, so this call is the only step of the reset that reaches them.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity is set once in the constructor. TearOffWhereParameter reads it as
		''' _clause._entity, which a nested class may do even though the field is Private in the
		''' class that contains it.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' This field starts empty and is filled on the first TearOff read. It stays set through
		''' WhereClauseReset, which clears only the column slots.
		''' </summary>
		Private _tearOff As TearOffWhereParameter

    ''' <summary>
    ''' Nested in WhereClause and created only by its TearOff property. It has no column state of
    ''' its own, only the link back to the clause.
    ''' </summary>
    Public Class TearOffWhereParameter

        ''' <summary>
        ''' The clause is kept so that each property can reach the entity's Query through it.
        ''' </summary>
        Public Sub New(ByVal clause As WhereClause)
            Me._clause = clause
        End Sub
	
	
		''' <summary>
		''' Builds a new condition on each read and registers it with the entity's query before
		''' returning it. Every property of this class does the same.
		''' </summary>
		Public ReadOnly Property Numero() as WhereParameter
			Get
				' The column name comes from ColumnNames and the SqlParameter from Parameters,
				' which builds a new one on each read. So no two conditions share a parameter
				' object.
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
				' Registration happens inside a property getter. Merely reading TearOff.Numero,
				' for example in a debugger watch, therefore adds a condition to the query.
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Mes() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Anulado() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Espera() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Fecha() as WhereParameter
			Get
				' For example, reading Where.TearOff.Fecha three times adds three separate
				' conditions on fecha, each with its own DateTime parameter.
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Nit() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Vendedor() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Vendedor, Parameters.Vendedor)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Valor() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Descuento() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Iva() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Iva, Parameters.Iva)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Bodega() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Bodega, Parameters.Bodega)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Vencimiento() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Vencimiento, Parameters.Vencimiento)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property TRASLADO_PYG() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property NUM_DOC_ESPERA() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ZONA() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() as WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property


			Private _clause as WhereClause
		End Class
	End Class
	#End Region


    ''' <summary>
    ''' Same lazy creation and FlushData lifetime as Where.
    ''' </summary>
    Public ReadOnly Property Aggregate() as AggregateClause
        Get
            ' Built with Me, so every aggregate it registers lands in this entity's Query.
            ' FlushData sets the field back to Nothing.
            If Me._aggregateClause is Nothing then
                Me._aggregateClause = New AggregateClause(Me)
            End If
            
            Return Me._aggregateClause
        End Get
    End Property

	''' <summary>
	''' This holds at most one AggregateClause at a time. AggregateClauseReset keeps this object and
	''' clears only what it caches.
	''' </summary>
	Private _aggregateClause As AggregateClause = Nothing	
	
	''' <summary>
	''' Mirrors WhereClause for aggregate parameters.
	''' </summary>
	Public Class AggregateClause

        ''' <summary>
        ''' As in WhereClause, the entity is typed as BusinessEntity, and only its Query is used.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Each TearOff read adds another aggregate parameter, e.g. for two aggregates over one
        ''' column.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                ' Created on first use and kept through AggregateClauseReset. Its properties never
                ' return a cached object.
                If _tearOff is Nothing then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

		''' <summary>
		''' As with Where.Numero, the first read adds one aggregate on this column and caches it;
		''' later reads return the same parameter.
		''' </summary>
		Public ReadOnly Property Numero() as AggregateParameter 
			Get
			' The Is Nothing test lets a read after AggregateClauseReset register a fresh
			' aggregate. Otherwise the cached one is returned.
			If _Numero_W is Nothing Then
				' TearOff.Numero registers the aggregate before returning it. Caching the result
				' here is what keeps repeat reads from adding more.
				_Numero_W = TearOff.Numero
			End If
			Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Mes() as AggregateParameter 
			Get
			If _Mes_W is Nothing Then
				_Mes_W = TearOff.Mes
			End If
			Return _Mes_W
			End Get
		End Property

		Public ReadOnly Property Anulado() as AggregateParameter 
			Get
			If _Anulado_W is Nothing Then
				_Anulado_W = TearOff.Anulado
			End If
			Return _Anulado_W
			End Get
		End Property

		Public ReadOnly Property Espera() as AggregateParameter 
			Get
			If _Espera_W is Nothing Then
				_Espera_W = TearOff.Espera
			End If
			Return _Espera_W
			End Get
		End Property

		Public ReadOnly Property Fecha() as AggregateParameter 
			Get
			If _Fecha_W is Nothing Then
				_Fecha_W = TearOff.Fecha
			End If
			Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Nit() as AggregateParameter 
			Get
			If _Nit_W is Nothing Then
				_Nit_W = TearOff.Nit
			End If
			Return _Nit_W
			End Get
		End Property

		Public ReadOnly Property Vendedor() as AggregateParameter 
			Get
			If _Vendedor_W is Nothing Then
				_Vendedor_W = TearOff.Vendedor
			End If
			Return _Vendedor_W
			End Get
		End Property

		Public ReadOnly Property Valor() as AggregateParameter 
			Get
			If _Valor_W is Nothing Then
				' For example, reading Aggregate.Valor twice gives one aggregate on valor.
				' Aggregate.TearOff.Valor adds a second one alongside it.
				_Valor_W = TearOff.Valor
			End If
			Return _Valor_W
			End Get
		End Property

		Public ReadOnly Property Descuento() as AggregateParameter 
			Get
			If _Descuento_W is Nothing Then
				_Descuento_W = TearOff.Descuento
			End If
			Return _Descuento_W
			End Get
		End Property

		Public ReadOnly Property Iva() as AggregateParameter 
			Get
			If _Iva_W is Nothing Then
				_Iva_W = TearOff.Iva
			End If
			Return _Iva_W
			End Get
		End Property

		Public ReadOnly Property Bodega() as AggregateParameter 
			Get
			If _Bodega_W is Nothing Then
				_Bodega_W = TearOff.Bodega
			End If
			Return _Bodega_W
			End Get
		End Property

		Public ReadOnly Property Vencimiento() as AggregateParameter 
			Get
			If _Vencimiento_W is Nothing Then
				_Vencimiento_W = TearOff.Vencimiento
			End If
			Return _Vencimiento_W
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() as AggregateParameter 
			Get
			If _FECHACREACION_W is Nothing Then
				_FECHACREACION_W = TearOff.FECHACREACION
			End If
			Return _FECHACREACION_W
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() as AggregateParameter 
			Get
			If _CLAVEUSUARIO_W is Nothing Then
				_CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
			End If
			Return _CLAVEUSUARIO_W
			End Get
		End Property

		Public ReadOnly Property TRASLADO_PYG() as AggregateParameter 
			Get
			If _TRASLADO_PYG_W is Nothing Then
				_TRASLADO_PYG_W = TearOff.TRASLADO_PYG
			End If
			Return _TRASLADO_PYG_W
			End Get
		End Property

		Public ReadOnly Property NUM_DOC_ESPERA() as AggregateParameter 
			Get
			If _NUM_DOC_ESPERA_W is Nothing Then
				_NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
			End If
			Return _NUM_DOC_ESPERA_W
			End Get
		End Property

		Public ReadOnly Property ZONA() as AggregateParameter 
			Get
			If _ZONA_W is Nothing Then
				_ZONA_W = TearOff.ZONA
			End If
			Return _ZONA_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() as AggregateParameter 
			Get
			If _OBSERVACIONES_W is Nothing Then
				_OBSERVACIONES_W = TearOff.OBSERVACIONES
			End If
			Return _OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() as AggregateParameter 
			Get
			If _DOCUMENTO_W is Nothing Then
				_DOCUMENTO_W = TearOff.DOCUMENTO
			End If
			Return _DOCUMENTO_W
			End Get
		End Property


		''' <summary>
		''' These slots are nineteen, one per column, separate from the slots in WhereClause. A
		''' where reset leaves these untouched, and an aggregate reset leaves those untouched.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Vendedor_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Descuento_W As AggregateParameter = Nothing
		Private _Iva_W As AggregateParameter = Nothing
		Private _Bodega_W As AggregateParameter = Nothing
		Private _Vencimiento_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _OBSERVACIONES_W As AggregateParameter = Nothing
		Private _DOCUMENTO_W As AggregateParameter = Nothing

				''' <summary>
				''' Same rule as WhereClauseReset, for aggregates: the cached fields and the query's
				''' aggregate parameters are cleared together.
				''' </summary>
				Public Sub AggregateClauseReset()

		' Every slot is cleared, including those never read, so no named property keeps returning
		' a parameter the query has dropped.
		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Vendedor_W = Nothing
		_Valor_W = Nothing
		_Descuento_W = Nothing
		_Iva_W = Nothing
		_Bodega_W = Nothing
		_Vencimiento_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
		_OBSERVACIONES_W = Nothing
		_DOCUMENTO_W = Nothing
			' This runs after the slots are cleared. Aggregates added through TearOff are reached
			' only by this call.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Set once by the constructor. TearOffAggregateParameter reads it through its _clause
		''' link.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' Filled lazily by the TearOff property and never reset within this clause.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter

    ''' <summary>
    ''' Nested in AggregateClause, it has only a back-reference and no per-column state.
    ''' </summary>
    Public Class TearOffAggregateParameter

        Public Sub New(ByVal clause As AggregateClause)
            Me._clause = clause
        End Sub
	
		''' <summary>
		''' Builds a new aggregate parameter on each read and registers it with the entity's query.
		''' Every property of this class does the same.
		''' </summary>
		Public ReadOnly Property Numero() as AggregateParameter
			Get
				' Each read makes a new AggregateParameter with a new SqlParameter from
				' Parameters.Numero.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
				' Registration happens in the getter, so every read adds an aggregate to the query
				' even if the result is discarded.
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Mes() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Anulado() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Espera() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Fecha() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Nit() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Vendedor() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vendedor, Parameters.Vendedor)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Valor() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Descuento() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descuento, Parameters.Descuento)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Iva() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Iva, Parameters.Iva)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Bodega() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Bodega, Parameters.Bodega)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Vencimiento() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vencimiento, Parameters.Vencimiento)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property TRASLADO_PYG() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property NUM_DOC_ESPERA() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ZONA() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() as AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			''' <summary>
			''' This is the only link back to the clause and, through it, to the entity.
			''' </summary>
			Private _clause as AggregateClause
		End Class
	End Class

		
	''' <summary>
	''' Insert and update differ only in the procedure name; both carry the full column set.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
		' A new command is built on each call. No connection or transaction is set here, so
		' whoever runs the command must supply them.
		Dim cmd As SqlCommand = New SqlCommand		
		' StoredProcedure makes SqlClient treat CommandText as a procedure name rather than as SQL
		' text.
		cmd.CommandType = CommandType.StoredProcedure
		' The procedure name is bracketed like the load procedures, with the schema prefix inside
		' the brackets.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_remision1_2000Insert]"
	
		' All nineteen column parameters, key included, are added by the shared builder.
		CreateParameters(cmd)
	
		Return cmd
		
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_remision1_2000Update]"
		
		' The same full set as insert, so the update procedure also receives Numero along with
		' every other column.
		CreateParameters(cmd)
		
   		Return cmd
   		
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' The delete procedure is named and bracketed in the same pattern as insert and update.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_remision1_2000Delete]"
				
		' Delete sends only the key column.
		Dim p As SqlParameter
		' Only the key parameter is added here, so the delete procedure is called with @Numero
		' alone.
		p = cmd.Parameters.Add(Parameters.Numero)
		' The parameter is bound to the row column "numero", the same key the Numero property
		' reads.
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		
		Return cmd
		
	End Function
	
	''' <summary>
	''' Shared by insert and update, so both procedures receive all nineteen columns. SqlClient
	''' passes stored-procedure parameters by name, so each name must match the procedure's
	''' parameter name; the order here does not matter.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		' This one variable is reused for each parameter. Each Add returns the parameter it just
		' added, so that parameter's bindings can be set on the next two lines.
		Dim p As SqlParameter
		' SourceColumn ties the parameter to the row's column so its value is taken from each row
		' when saving. Current selects the row's present value rather than its value as loaded.
		p = cmd.Parameters.Add(Parameters.Numero)
		' The SourceColumn text must match the row's column name exactly, so it is taken from
		' ColumnNames rather than typed again.
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Vendedor)
		p.SourceColumn = ColumnNames.Vendedor
		p.SourceVersion = DataRowVersion.Current

		' The three Decimal parameters, Valor, Descuento and Iva, are added with no precision or
		' scale set.
		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descuento)
		p.SourceColumn = ColumnNames.Descuento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Iva)
		p.SourceColumn = ColumnNames.Iva
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Bodega)
		p.SourceColumn = ColumnNames.Bodega
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Vencimiento)
		p.SourceColumn = ColumnNames.Vencimiento
		p.SourceVersion = DataRowVersion.Current

		' From here on the column names are uppercase, and each SourceColumn still comes from the
		' matching ColumnNames constant.
		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TRASLADO_PYG)
		p.SourceColumn = ColumnNames.TRASLADO_PYG
		p.SourceVersion = DataRowVersion.Current

		' This is the one VarChar parameter in the set. It is bound the same way as the Char ones.
		p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DOCUMENTO)
		p.SourceColumn = ColumnNames.DOCUMENTO
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
    #Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every read. One SqlParameter can belong to only
	''' one SqlParameterCollection, and the insert, update and delete commands each need their own
	''' instances.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Char with size 12: SqlClient truncates a longer input string to 12 characters when
		''' sending it, e.g. a 15-character number loses its last 3. LoadByPrimaryKey uses this
		''' parameter as well.
		''' </summary>
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				' Char of size 6. For example, an 8-character value is sent as its first 6
				' characters.
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' The size 0 has no effect for Int, because fixed-length SQL types take their
				' length from the type.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				' The size 0 is likewise ignored for DateTime.
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				' Char of size 20, the second largest text parameter after OBSERVACIONES.
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Vendedor As SqlParameter
			Get
				Return New SqlParameter("@Vendedor", SqlDbType.Char, 4)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Size 0 with no Precision or Scale set. SqlClient then takes precision and scale
				' from each value it sends.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descuento As SqlParameter
			Get
				Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Iva As SqlParameter
			Get
				Return New SqlParameter("@Iva", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Bodega As SqlParameter
			Get
				' Char of size 3, the same as ZONA.
				Return New SqlParameter("@Bodega", SqlDbType.Char, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Vencimiento As SqlParameter
			Get
				Return New SqlParameter("@Vencimiento", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				' Char of size 8. Longer input is cut to 8 characters when sent.
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
			End Get
		End Property
		
		Public Shared ReadOnly Property TRASLADO_PYG As SqlParameter
			Get
				Return New SqlParameter("@TRASLADO_PYG", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				' VarChar, unlike the other text parameters; 12 is its upper length.
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				' Char of size 98. For example, a 100-character text is sent as its first 98
				' characters.
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.Char, 98)
			End Get
		End Property
		
		Public Shared ReadOnly Property DOCUMENTO As SqlParameter
			Get
				' The same type and size as Numero, Char 12.
				Return New SqlParameter("@DOCUMENTO", SqlDbType.Char, 12)
			End Get
		End Property
		
	End Class
    #End Region	

    #Region "ColumnNames"
	''' <summary>
	''' The column-name constants are shared by the row accessors, the SourceColumn bindings and
	''' every where and aggregate parameter. A change here changes all of them.
	''' </summary>
	Public class ColumnNames
		
		''' <summary>
		''' The first twelve names are lowercase and the rest uppercase. These exact strings are the
		''' keys used by the accessors, the SourceColumn bindings and the query conditions.
		''' </summary>
		Public Const Numero As String = "numero"
		Public Const Mes As String = "mes"
		Public Const Anulado As String = "anulado"
		Public Const Espera As String = "espera"
		Public Const Fecha As String = "fecha"
		Public Const Nit As String = "nit"
		Public Const Vendedor As String = "vendedor"
		Public Const Valor As String = "valor"
		Public Const Descuento As String = "descuento"
		Public Const Iva As String = "iva"
		Public Const Bodega As String = "bodega"
		Public Const Vencimiento As String = "vencimiento"
		''' <summary>
		''' This is the first uppercase column name. Its property name in PropertyNames is the same
		''' text.
		''' </summary>
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const DOCUMENTO As String = "DOCUMENTO"

		''' <summary>
		''' Lookup keys are the exact column names, compared case-sensitively by the Hashtable.
		''' ToPropertyName("numero") gives "Numero", while ToPropertyName("Numero") gives Nothing.
		''' Any name not listed also yields Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The map is built on the first call and then shared by every caller.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				' The table is keyed by the constant values, so "numero" maps to "Numero" and
				' "FECHACREACION" maps to itself.
				ht(Numero) = _remision1_2000.PropertyNames.Numero
				ht(Mes) = _remision1_2000.PropertyNames.Mes
				ht(Anulado) = _remision1_2000.PropertyNames.Anulado
				ht(Espera) = _remision1_2000.PropertyNames.Espera
				ht(Fecha) = _remision1_2000.PropertyNames.Fecha
				ht(Nit) = _remision1_2000.PropertyNames.Nit
				ht(Vendedor) = _remision1_2000.PropertyNames.Vendedor
				ht(Valor) = _remision1_2000.PropertyNames.Valor
				ht(Descuento) = _remision1_2000.PropertyNames.Descuento
				ht(Iva) = _remision1_2000.PropertyNames.Iva
				ht(Bodega) = _remision1_2000.PropertyNames.Bodega
				ht(Vencimiento) = _remision1_2000.PropertyNames.Vencimiento
				ht(FECHACREACION) = _remision1_2000.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _remision1_2000.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _remision1_2000.PropertyNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _remision1_2000.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _remision1_2000.PropertyNames.ZONA
				ht(OBSERVACIONES) = _remision1_2000.PropertyNames.OBSERVACIONES
				ht(DOCUMENTO) = _remision1_2000.PropertyNames.DOCUMENTO

			End If
			
			' Every stored value is a String constant, so the cast cannot fail. A missing key
			' yields Nothing.
			Return CType(ht(columnName), String)

		End Function
		
		''' <summary>
		''' Shared by all instances. It starts as Nothing, and the first ToPropertyName call fills
		''' it.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
    End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' The first twelve names differ from their column names only by the capital first letter. The
	''' last seven are identical to their column names.
	''' </summary>
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Mes As String = "Mes"
		Public Const Anulado As String = "Anulado"
		Public Const Espera As String = "Espera"
		Public Const Fecha As String = "Fecha"
		Public Const Nit As String = "Nit"
		Public Const Vendedor As String = "Vendedor"
		Public Const Valor As String = "Valor"
		Public Const Descuento As String = "Descuento"
		Public Const Iva As String = "Iva"
		Public Const Bodega As String = "Bodega"
		Public Const Vencimiento As String = "Vencimiento"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const DOCUMENTO As String = "DOCUMENTO"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName, with the same rules. ToColumnName("Numero") gives
		''' "numero", and an unknown or differently cased name gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			' Built on the first call and shared, as in ColumnNames.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				' This is the mirror of the ColumnNames table. For example,
				' ToColumnName(ToPropertyName("iva")) gives back "iva".
				ht(Numero) = _remision1_2000.ColumnNames.Numero
				ht(Mes) = _remision1_2000.ColumnNames.Mes
				ht(Anulado) = _remision1_2000.ColumnNames.Anulado
				ht(Espera) = _remision1_2000.ColumnNames.Espera
				ht(Fecha) = _remision1_2000.ColumnNames.Fecha
				ht(Nit) = _remision1_2000.ColumnNames.Nit
				ht(Vendedor) = _remision1_2000.ColumnNames.Vendedor
				ht(Valor) = _remision1_2000.ColumnNames.Valor
				ht(Descuento) = _remision1_2000.ColumnNames.Descuento
				ht(Iva) = _remision1_2000.ColumnNames.Iva
				ht(Bodega) = _remision1_2000.ColumnNames.Bodega
				ht(Vencimiento) = _remision1_2000.ColumnNames.Vencimiento
				ht(FECHACREACION) = _remision1_2000.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _remision1_2000.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _remision1_2000.ColumnNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _remision1_2000.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _remision1_2000.ColumnNames.ZONA
				ht(OBSERVACIONES) = _remision1_2000.ColumnNames.OBSERVACIONES
				ht(DOCUMENTO) = _remision1_2000.ColumnNames.DOCUMENTO

			End If
			
			' The cast only narrows Object to String, since every value in the table is a
			' ColumnNames constant.
			Return CType(ht(propertyName), String)

		End Function
		
		''' <summary>
		''' This table is separate from the one in ColumnNames. Each fills itself on its own first
		''' call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
    End Class	
	#End Region		
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ text properties, for code that reaches them by name.
	''' </summary>
	Public class StringPropertyNames
		
		''' <summary>
		''' Each value is the property name with the prefix s_. For example, Numero gives
		''' "s_Numero", the text property that treats NULL as empty text.
		''' </summary>
		Public Const Numero As String = "s_Numero"
		Public Const Mes As String = "s_Mes"
		Public Const Anulado As String = "s_Anulado"
		Public Const Espera As String = "s_Espera"
		Public Const Fecha As String = "s_Fecha"
		Public Const Nit As String = "s_Nit"
		Public Const Vendedor As String = "s_Vendedor"
		Public Const Valor As String = "s_Valor"
		Public Const Descuento As String = "s_Descuento"
		Public Const Iva As String = "s_Iva"
		Public Const Bodega As String = "s_Bodega"
		Public Const Vencimiento As String = "s_Vencimiento"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const DOCUMENTO As String = "s_DOCUMENTO"

	End Class
	#End Region		
	
End Class
