' Maps rows of the TBLDETALLESFACTURAS table onto a dOOdads SqlClientEntity, so callers can load,
' read, edit, filter, aggregate and save them through typed properties. Loading goes through the
' LoadAll and LoadByPrimaryKey stored procedures. Saving goes through the insert, update and
' delete commands the base class asks for, all built from the same per-column Parameters and
' ColumnNames entries. Each of the 23 columns is listed in parallel in Parameters, ColumnNames,
' PropertyNames, StringPropertyNames, the typed and string properties, both clause classes and
' CreateParameters, so adding or changing a column means touching every one of those lists. Where
' and Aggregate are built on first use and cached on the entity, and FlushData drops both so the
' next use starts fresh ones.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' The class is MustInherit, so it is used through a derived class; the Overridable load method and
''' properties let that subclass replace the key lookup or single columns while keeping everything
''' else here.
''' </summary>
Public MustInherit Class _TBLDETALLESFACTURAS
    Inherits SqlClientEntity

    Public Sub New()
        ' The source for dynamic queries and the mapping name both get the same table name, so a
        ' table rename has to change both strings here as well as every stored procedure name
        ' built below.
        Me.QuerySource = "TBLDETALLESFACTURAS"
        Me.MappingName = "TBLDETALLESFACTURAS"
    End Sub

    ''' <summary>
    ''' The override adds nothing beyond the base call, so a new row is set up entirely by the base
    ''' class; a subclass that wants defaults can override again and fill columns after calling
    ''' MyBase.AddNew.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    Public Overrides Sub FlushData()
        ' Clearing the cached clause objects before the base flush means the next read of Where or
        ' Aggregate builds a new clause whose per-column caches start empty, instead of handing
        ' back parameter objects tied to the discarded query state.
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        ' The base flush runs last, after both clause fields are already Nothing, so nothing in
        ' this class still points at the old clauses while the base resets its own state.
        MyBase.FlushData()
    End Sub

#Region "Public Functions Load"
        ''' <summary>
        ''' LoadAll sends no parameters, so the stored procedure alone decides which rows come back;
        ''' the method returns whatever Boolean LoadFromSql yields.
        ''' </summary>
        Public Function LoadAll() As Boolean
            ' Nothing is passed rather than an empty ListDictionary; the procedure takes no
            ' arguments, so no parameter collection is built at all.
            Dim paramList As ListDictionary = Nothing

            ' The procedure name is the schema prefix placed directly in front of the fixed name
            ' and wrapped in one pair of brackets; with a prefix of "X" the text would be
            ' "[Xproc_TBLDETALLESFACTURASLoadAll]".
            Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_TBLDETALLESFACTURASLoadAll]", paramList, CommandType.StoredProcedure)
        End Function

        ''' <summary>
        ''' The primary key is the only filter. A subclass can override this to change how a single
        ''' line is fetched, and the Boolean comes straight from LoadFromSql.
        ''' </summary>
        Public Overridable Function LoadByPrimaryKey(ByVal ID As Integer) As Boolean
            Dim paramList As ListDictionary = New ListDictionary()

            ' The dictionary key is a SqlParameter object from Parameters.ID and the value is the
            ' key to look up, so the procedure receives @ID as an Int; because Parameters.ID
            ' builds a new object on each read, this entry shares nothing with commands created
            ' elsewhere.
            paramList.Add(_TBLDETALLESFACTURAS.Parameters.ID, ID)
            
            ' Uses the same bracketed prefix-plus-name scheme as LoadAll, with the
            ' LoadByPrimaryKey procedure and the one @ID parameter.
            Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_TBLDETALLESFACTURASLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)
        End Function
#End Region

#Region "Parameters"
    ''' <summary>
    ''' Every property returns a brand-new SqlParameter on each read and none is cached. A
    ''' SqlParameter can belong to only one SqlParameterCollection, so fresh objects let the load
    ''' methods, the where and aggregate parameters and the insert, update and delete commands each
    ''' hold their own copy without conflict.
    ''' </summary>
    Protected Class Parameters

        ''' <summary>
        ''' Size 0 has no effect for Int because the type has a fixed width; the same holds for
        ''' ENSAMBLADO, ANULADO, BASE, MITAD and DIVISION below.
        ''' </summary>
        Public Shared ReadOnly Property ID As SqlParameter
            Get
                Return New SqlParameter("@ID", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property NUMERO As SqlParameter
            Get
                ' NUMERO is the only fixed-length Char parameter, sized 12, while every other text
                ' parameter here is VarChar, including NUMEROREMISION and NUMEROPEDIDO of the same
                ' length.
                Return New SqlParameter("@NUMERO", SqlDbType.Char, 12)
            End Get
        End Property

        Public Shared ReadOnly Property REFERENCIA As SqlParameter
            Get
                ' For VarChar the size is the most characters sent for an input value: 20 here and
                ' for CCOSTOS, 78 for both descriptions, 15 for UNIDADMEDIDA, 12 for the two other
                ' numbers, and 50 for SERIE, CODIGOPROD and PLANPROD.
                Return New SqlParameter("@REFERENCIA", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property DESCRIPCION As SqlParameter
            Get
                ' A description longer than 78 characters handed to this parameter is cut to 78
                ' when sent, so callers that need the full text must keep within that length.
                Return New SqlParameter("@DESCRIPCION", SqlDbType.VarChar, 78)
            End Get
        End Property

        Public Shared ReadOnly Property VALOR As SqlParameter
            Get
                ' Decimal parameters here set no precision or scale, only size 0, so those are
                ' worked out from the value at run time; the same applies to CANTIDAD, DESCUENTO,
                ' TARIFAIVA, DOLARES and PERSONAS.
                Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property CANTIDAD As SqlParameter
            Get
                Return New SqlParameter("@CANTIDAD", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property DESCUENTO As SqlParameter
            Get
                Return New SqlParameter("@DESCUENTO", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property TARIFAIVA As SqlParameter
            Get
                Return New SqlParameter("@TARIFAIVA", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property NUMEROREMISION As SqlParameter
            Get
                Return New SqlParameter("@NUMEROREMISION", SqlDbType.VarChar, 12)
            End Get
        End Property

        Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
            Get
                ' ENSAMBLADO and ANULADO are sent as Int; nothing in this class limits them to
                ' particular values.
                Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property ANULADO As SqlParameter
            Get
                Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property NUMEROPEDIDO As SqlParameter
            Get
                Return New SqlParameter("@NUMEROPEDIDO", SqlDbType.VarChar, 12)
            End Get
        End Property

        Public Shared ReadOnly Property CCOSTOS As SqlParameter
            Get
                Return New SqlParameter("@CCOSTOS", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
            Get
                ' UNIDADMEDIDA has the shortest VarChar limit of all the text parameters, 15
                ' characters.
                Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.VarChar, 15)
            End Get
        End Property

        Public Shared ReadOnly Property SERIE As SqlParameter
            Get
                Return New SqlParameter("@SERIE", SqlDbType.VarChar, 50)
            End Get
        End Property

        Public Shared ReadOnly Property DOLARES As SqlParameter
            Get
                Return New SqlParameter("@DOLARES", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property CODIGOPROD As SqlParameter
            Get
                Return New SqlParameter("@CODIGOPROD", SqlDbType.VarChar, 50)
            End Get
        End Property

        Public Shared ReadOnly Property PLANPROD As SqlParameter
            Get
                Return New SqlParameter("@PLANPROD", SqlDbType.VarChar, 50)
            End Get
        End Property

        Public Shared ReadOnly Property DESCRIPCIONDOS As SqlParameter
            Get
                ' DESCRIPCIONDOS shares the 78-character VarChar limit of DESCRIPCION.
                Return New SqlParameter("@DESCRIPCIONDOS", SqlDbType.VarChar, 78)
            End Get
        End Property

        Public Shared ReadOnly Property BASE As SqlParameter
            Get
                Return New SqlParameter("@BASE", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property MITAD As SqlParameter
            Get
                Return New SqlParameter("@MITAD", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property DIVISION As SqlParameter
            Get
                Return New SqlParameter("@DIVISION", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property PERSONAS As SqlParameter
            Get
                ' PERSONAS is a Decimal, unlike the three Int parameters just above it, so its
                ' property, filter and aggregate all work with decimal values.
                Return New SqlParameter("@PERSONAS", SqlDbType.Decimal, 0)
            End Get
        End Property

    End Class
#End Region

#Region "ColumnNames"
    ''' <summary>
    ''' The constants hold the database column names; every typed and string property, filter,
    ''' aggregate and command parameter reaches its column through them, so each must match the
    ''' column in the table and result set exactly.
    ''' </summary>
    Public Class ColumnNames

        Public Const ID As String = "ID"
        Public Const NUMERO As String = "NUMERO"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const VALOR As String = "VALOR"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const DESCUENTO As String = "DESCUENTO"
        Public Const TARIFAIVA As String = "TARIFAIVA"
        Public Const NUMEROREMISION As String = "NUMEROREMISION"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"
        Public Const ANULADO As String = "ANULADO"
        Public Const NUMEROPEDIDO As String = "NUMEROPEDIDO"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const SERIE As String = "SERIE"
        Public Const DOLARES As String = "DOLARES"
        Public Const CODIGOPROD As String = "CODIGOPROD"
        Public Const PLANPROD As String = "PLANPROD"
        Public Const DESCRIPCIONDOS As String = "DESCRIPCIONDOS"
        Public Const BASE As String = "BASE"
        Public Const MITAD As String = "MITAD"
        Public Const DIVISION As String = "DIVISION"
        Public Const PERSONAS As String = "PERSONAS"

        ''' <summary>
        ''' Builds its lookup table on the first call and afterwards only reads it. The mapping is
        ''' the identity because each column name is spelled like its property name, so
        ''' ToPropertyName("TARIFAIVA") returns "TARIFAIVA".
        ''' </summary>
        Public Shared Function ToPropertyName(ByVal columnName As String) As String

            ' The table is filled once per process and kept in a shared field; every later call
            ' skips straight to the lookup.
            If ht Is Nothing Then

                ' Keys and values are the same constants, so the table has exactly 23 entries, one
                ' per column.
                ht = New Hashtable

                ht(ID) = ID
                ht(NUMERO) = NUMERO
                ht(REFERENCIA) = REFERENCIA
                ht(DESCRIPCION) = DESCRIPCION
                ht(VALOR) = VALOR
                ht(CANTIDAD) = CANTIDAD
                ht(DESCUENTO) = DESCUENTO
                ht(TARIFAIVA) = TARIFAIVA
                ht(NUMEROREMISION) = NUMEROREMISION
                ht(ENSAMBLADO) = ENSAMBLADO
                ht(ANULADO) = ANULADO
                ht(NUMEROPEDIDO) = NUMEROPEDIDO
                ht(CCOSTOS) = CCOSTOS
                ht(UNIDADMEDIDA) = UNIDADMEDIDA
                ht(SERIE) = SERIE
                ht(DOLARES) = DOLARES
                ht(CODIGOPROD) = CODIGOPROD
                ht(PLANPROD) = PLANPROD
                ht(DESCRIPCIONDOS) = DESCRIPCIONDOS
                ht(BASE) = BASE
                ht(MITAD) = MITAD
                ht(DIVISION) = DIVISION
                ht(PERSONAS) = PERSONAS

            End If

            ' The Hashtable compares string keys case-sensitively, so "tarifaiva" finds no entry
            ' and no property name comes back; passing Nothing as the column name makes the
            ' Hashtable indexer throw ArgumentNullException.
            Return CStr(ht(columnName))

        End Function

        ''' <summary>
        ''' Each of ColumnNames and PropertyNames has its own shared table, so filling one does not
        ''' fill the other.
        ''' </summary>
        Private Shared ht As Hashtable = Nothing
    End Class
#End Region

#Region "PropertyNames"
    ''' <summary>
    ''' Property names are spelled exactly like the column names, so the two sets agree today;
    ''' converting through ToColumnName and ToPropertyName keeps a later change of either spelling
    ''' to these tables.
    ''' </summary>
    Public Class PropertyNames

        Public Const ID As String = "ID"
        Public Const NUMERO As String = "NUMERO"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const VALOR As String = "VALOR"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const DESCUENTO As String = "DESCUENTO"
        Public Const TARIFAIVA As String = "TARIFAIVA"
        Public Const NUMEROREMISION As String = "NUMEROREMISION"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"
        Public Const ANULADO As String = "ANULADO"
        Public Const NUMEROPEDIDO As String = "NUMEROPEDIDO"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const SERIE As String = "SERIE"
        Public Const DOLARES As String = "DOLARES"
        Public Const CODIGOPROD As String = "CODIGOPROD"
        Public Const PLANPROD As String = "PLANPROD"
        Public Const DESCRIPCIONDOS As String = "DESCRIPCIONDOS"
        Public Const BASE As String = "BASE"
        Public Const MITAD As String = "MITAD"
        Public Const DIVISION As String = "DIVISION"
        Public Const PERSONAS As String = "PERSONAS"

        ''' <summary>
        ''' Mirrors ToPropertyName in the other direction, with the same one-time fill and the same
        ''' identity result, so ToColumnName("VALOR") returns "VALOR".
        ''' </summary>
        Public Shared Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ' Built independently of the ColumnNames table, even though both hold identical
                ' pairs.
                ht = New Hashtable

                ht(ID) = ID
                ht(NUMERO) = NUMERO
                ht(REFERENCIA) = REFERENCIA
                ht(DESCRIPCION) = DESCRIPCION
                ht(VALOR) = VALOR
                ht(CANTIDAD) = CANTIDAD
                ht(DESCUENTO) = DESCUENTO
                ht(TARIFAIVA) = TARIFAIVA
                ht(NUMEROREMISION) = NUMEROREMISION
                ht(ENSAMBLADO) = ENSAMBLADO
                ht(ANULADO) = ANULADO
                ht(NUMEROPEDIDO) = NUMEROPEDIDO
                ht(CCOSTOS) = CCOSTOS
                ht(UNIDADMEDIDA) = UNIDADMEDIDA
                ht(SERIE) = SERIE
                ht(DOLARES) = DOLARES
                ht(CODIGOPROD) = CODIGOPROD
                ht(PLANPROD) = PLANPROD
                ht(DESCRIPCIONDOS) = DESCRIPCIONDOS
                ht(BASE) = BASE
                ht(MITAD) = MITAD
                ht(DIVISION) = DIVISION
                ht(PERSONAS) = PERSONAS

            End If

            ' Same rules as ToPropertyName: a missing or differently cased name finds no entry,
            ' and a Nothing name throws from the Hashtable.
            Return CStr(ht(propertyName))

        End Function

        Private Shared ht As Hashtable = Nothing
    End Class
#End Region

#Region "StringPropertyNames"
    ''' <summary>
    ''' Each constant is the name of the matching s_ property below, "s_" followed by the column
    ''' name, for code that has to address the text form of a column by name.
    ''' </summary>
    Public Class StringPropertyNames
        Public Const ID As String = "s_ID"
        Public Const NUMERO As String = "s_NUMERO"
        Public Const REFERENCIA As String = "s_REFERENCIA"
        Public Const DESCRIPCION As String = "s_DESCRIPCION"
        Public Const VALOR As String = "s_VALOR"
        Public Const CANTIDAD As String = "s_CANTIDAD"
        Public Const DESCUENTO As String = "s_DESCUENTO"
        Public Const TARIFAIVA As String = "s_TARIFAIVA"
        Public Const NUMEROREMISION As String = "s_NUMEROREMISION"
        Public Const ENSAMBLADO As String = "s_ENSAMBLADO"
        Public Const ANULADO As String = "s_ANULADO"
        Public Const NUMEROPEDIDO As String = "s_NUMEROPEDIDO"
        Public Const CCOSTOS As String = "s_CCOSTOS"
        Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
        Public Const SERIE As String = "s_SERIE"
        Public Const DOLARES As String = "s_DOLARES"
        Public Const CODIGOPROD As String = "s_CODIGOPROD"
        Public Const PLANPROD As String = "s_PLANPROD"
        Public Const DESCRIPCIONDOS As String = "s_DESCRIPCIONDOS"
        Public Const BASE As String = "s_BASE"
        Public Const MITAD As String = "s_MITAD"
        Public Const DIVISION As String = "s_DIVISION"
        Public Const PERSONAS As String = "s_PERSONAS"
    End Class
#End Region

#Region "Properties" 
        ''' <summary>
        ''' Typed accessors read and write the current row's value through the base class by column
        ''' name; the CLR type of each pairs with the SQL type in Parameters: Int with Integer,
        ''' Decimal with Decimal, Char or VarChar with String.
        ''' </summary>
        Public Overridable Property ID As Integer
            Get
	            ' The getter goes straight to GetInteger with no null check; code that may meet a
	            ' null ID can read s_ID instead, which turns null into "".
	            Return MyBase.GetInteger(ColumnNames.ID)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.ID, Value)
            End Set
        End Property

        ''' <summary>
        ''' NUMERO reads and writes a String; since its parameter is fixed-length Char(12), the text
        ''' sent is treated as fixed-length.
        ''' </summary>
        Public Overridable Property NUMERO As String
            Get
	            Return MyBase.GetString(ColumnNames.NUMERO)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.NUMERO, Value)
            End Set
        End Property

        Public Overridable Property REFERENCIA As String
            Get
	            Return MyBase.GetString(ColumnNames.REFERENCIA)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.REFERENCIA, Value)
            End Set
        End Property

        Public Overridable Property DESCRIPCION As String
            Get
	            Return MyBase.GetString(ColumnNames.DESCRIPCION)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.DESCRIPCION, Value)
            End Set
        End Property

        ''' <summary>
        ''' VALOR, CANTIDAD, DESCUENTO, TARIFAIVA, DOLARES and PERSONAS all use GetDecimal and
        ''' SetDecimal, matching their Decimal parameters.
        ''' </summary>
        Public Overridable Property VALOR As Decimal
            Get
	            Return MyBase.GetDecimal(ColumnNames.VALOR)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.VALOR, Value)
            End Set
        End Property

        Public Overridable Property CANTIDAD As Decimal
            Get
	            Return MyBase.GetDecimal(ColumnNames.CANTIDAD)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.CANTIDAD, Value)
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

        Public Overridable Property TARIFAIVA As Decimal
            Get
	            Return MyBase.GetDecimal(ColumnNames.TARIFAIVA)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.TARIFAIVA, Value)
            End Set
        End Property

        Public Overridable Property NUMEROREMISION As String
            Get
	            Return MyBase.GetString(ColumnNames.NUMEROREMISION)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.NUMEROREMISION, Value)
            End Set
        End Property

        ''' <summary>
        ''' ENSAMBLADO and ANULADO are plain Integers here, with no flag or range logic in this
        ''' class.
        ''' </summary>
        Public Overridable Property ENSAMBLADO As Integer
            Get
	            Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
            End Set
        End Property

        Public Overridable Property ANULADO As Integer
            Get
	            Return MyBase.GetInteger(ColumnNames.ANULADO)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.ANULADO, Value)
            End Set
        End Property

        Public Overridable Property NUMEROPEDIDO As String
            Get
	            Return MyBase.GetString(ColumnNames.NUMEROPEDIDO)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.NUMEROPEDIDO, Value)
            End Set
        End Property

        Public Overridable Property CCOSTOS As String
            Get
	            Return MyBase.GetString(ColumnNames.CCOSTOS)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.CCOSTOS, Value)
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

        Public Overridable Property DOLARES As Decimal
            Get
	            Return MyBase.GetDecimal(ColumnNames.DOLARES)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.DOLARES, Value)
            End Set
        End Property

        Public Overridable Property CODIGOPROD As String
            Get
	            Return MyBase.GetString(ColumnNames.CODIGOPROD)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.CODIGOPROD, Value)
            End Set
        End Property

        Public Overridable Property PLANPROD As String
            Get
	            Return MyBase.GetString(ColumnNames.PLANPROD)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.PLANPROD, Value)
            End Set
        End Property

        Public Overridable Property DESCRIPCIONDOS As String
            Get
	            Return MyBase.GetString(ColumnNames.DESCRIPCIONDOS)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.DESCRIPCIONDOS, Value)
            End Set
        End Property

        ''' <summary>
        ''' BASE, MITAD and DIVISION are Integer columns handled exactly like ENSAMBLADO.
        ''' </summary>
        Public Overridable Property BASE As Integer
            Get
	            Return MyBase.GetInteger(ColumnNames.BASE)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.BASE, Value)
            End Set
        End Property

        Public Overridable Property MITAD As Integer
            Get
	            Return MyBase.GetInteger(ColumnNames.MITAD)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.MITAD, Value)
            End Set
        End Property

        Public Overridable Property DIVISION As Integer
            Get
	            Return MyBase.GetInteger(ColumnNames.DIVISION)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.DIVISION, Value)
            End Set
        End Property

        ''' <summary>
        ''' PERSONAS is read as a Decimal, so fractional values survive the round trip, unlike the
        ''' Integer columns.
        ''' </summary>
        Public Overridable Property PERSONAS As Decimal
            Get
	            Return MyBase.GetDecimal(ColumnNames.PERSONAS)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.PERSONAS, Value)
            End Set
        End Property

#End Region  

#Region "String Properties" 

    ''' <summary>
    ''' String forms: the getter turns a database null into String.Empty and otherwise asks the base
    ''' for the value as text, while the setter treats an empty string as a request to store null.
    ''' </summary>
    Public Overridable Property s_ID As String
        Get
            ' Checking for null first keeps the base string conversion from ever seeing a null
            ' value, so a null ID simply reads as "".
            If Me.IsColumnNull(ColumnNames.ID) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.ID)
            End If
        End Get
        Set(ByVal Value As String)
            ' In VB the = comparison between strings treats Nothing as equal to String.Empty, so
            ' assigning Nothing also nulls the column; any other text, even a single space, goes
            ' on to conversion.
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.ID)
            Else
                ' SetIntegerAsString turns the text into an Integer and the result is stored
                ' through the Overridable ID property, so a subclass override of ID also runs when
                ' the value arrives as text; setting s_ID to "15" therefore ends in ID = 15, and
                ' setting "" makes s_ID read "" again.
                Me.ID = MyBase.SetIntegerAsString(ColumnNames.ID, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_NUMERO As String
        Get
            If Me.IsColumnNull(ColumnNames.NUMERO) Then
                Return String.Empty
            Else
                ' For text columns no number conversion is involved; the base returns the stored
                ' text, and a null still reads as "".
                Return MyBase.GetStringAsString(ColumnNames.NUMERO)
            End If
        End Get
        Set(ByVal Value As String)
            ' An empty string can never be stored through s_NUMERO, because it becomes null;
            ' assigning NUMERO directly does not pass through this check.
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.NUMERO)
            Else
                ' The value passes through SetStringAsString and then through the NUMERO property,
                ' so an override of NUMERO sees text set this way too.
                Me.NUMERO = MyBase.SetStringAsString(ColumnNames.NUMERO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_REFERENCIA As String
        Get
            If Me.IsColumnNull(ColumnNames.REFERENCIA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.REFERENCIA)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.REFERENCIA)
            Else
                Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_DESCRIPCION As String
        Get
            If Me.IsColumnNull(ColumnNames.DESCRIPCION) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.DESCRIPCION)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.DESCRIPCION)
            Else
                Me.DESCRIPCION = MyBase.SetStringAsString(ColumnNames.DESCRIPCION, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_VALOR As String
        Get
            If Me.IsColumnNull(ColumnNames.VALOR) Then
                Return String.Empty
            Else
                ' The decimal-to-text formatting is done by GetDecimalAsString in the base class;
                ' this class adds no format of its own.
                Return MyBase.GetDecimalAsString(ColumnNames.VALOR)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.VALOR)
            Else
                ' Parsing rules for the text, such as which decimal separator is accepted, belong
                ' to SetDecimalAsString; this property only decides between null and conversion.
                Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
            End If
        End Set
    End Property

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
                Me.CANTIDAD = MyBase.SetDecimalAsString(ColumnNames.CANTIDAD, Value)
            End If
        End Set
    End Property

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

    Public Overridable Property s_TARIFAIVA As String
        Get
            If Me.IsColumnNull(ColumnNames.TARIFAIVA) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.TARIFAIVA)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.TARIFAIVA)
            Else
                ' TARIFAIVA follows the same pattern: "" or Nothing nulls it, any other text is
                ' parsed as a decimal and then stored through TARIFAIVA.
                Me.TARIFAIVA = MyBase.SetDecimalAsString(ColumnNames.TARIFAIVA, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_NUMEROREMISION As String
        Get
            If Me.IsColumnNull(ColumnNames.NUMEROREMISION) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.NUMEROREMISION)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.NUMEROREMISION)
            Else
                Me.NUMEROREMISION = MyBase.SetStringAsString(ColumnNames.NUMEROREMISION, Value)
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
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.ENSAMBLADO)
            Else
                Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_ANULADO As String
        Get
            If Me.IsColumnNull(ColumnNames.ANULADO) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.ANULADO)
            Else
                ' A caller that writes s_ANULADO = "" nulls the column rather than storing 0, so
                ' "" and "0" give different stored states.
                Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_NUMEROPEDIDO As String
        Get
            If Me.IsColumnNull(ColumnNames.NUMEROPEDIDO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.NUMEROPEDIDO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.NUMEROPEDIDO)
            Else
                Me.NUMEROPEDIDO = MyBase.SetStringAsString(ColumnNames.NUMEROPEDIDO, Value)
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
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.CCOSTOS)
            Else
                Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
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
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
            Else
                Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_SERIE As String
        Get
            If Me.IsColumnNull(ColumnNames.SERIE) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.SERIE)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.SERIE)
            Else
                Me.SERIE = MyBase.SetStringAsString(ColumnNames.SERIE, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_DOLARES As String
        Get
            If Me.IsColumnNull(ColumnNames.DOLARES) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.DOLARES)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.DOLARES)
            Else
                ' DOLARES behaves like VALOR: null reads as "", and text is parsed as a decimal
                ' before reaching the typed property.
                Me.DOLARES = MyBase.SetDecimalAsString(ColumnNames.DOLARES, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_CODIGOPROD As String
        Get
            If Me.IsColumnNull(ColumnNames.CODIGOPROD) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CODIGOPROD)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.CODIGOPROD)
            Else
                Me.CODIGOPROD = MyBase.SetStringAsString(ColumnNames.CODIGOPROD, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_PLANPROD As String
        Get
            If Me.IsColumnNull(ColumnNames.PLANPROD) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.PLANPROD)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.PLANPROD)
            Else
                Me.PLANPROD = MyBase.SetStringAsString(ColumnNames.PLANPROD, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_DESCRIPCIONDOS As String
        Get
            If Me.IsColumnNull(ColumnNames.DESCRIPCIONDOS) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.DESCRIPCIONDOS)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.DESCRIPCIONDOS)
            Else
                Me.DESCRIPCIONDOS = MyBase.SetStringAsString(ColumnNames.DESCRIPCIONDOS, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_BASE As String
        Get
            If Me.IsColumnNull(ColumnNames.BASE) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.BASE)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.BASE)
            Else
                ' BASE, MITAD and DIVISION share the integer pattern of s_ID: null reads as "",
                ' empty text writes null, other text is parsed as an Integer.
                Me.BASE = MyBase.SetIntegerAsString(ColumnNames.BASE, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_MITAD As String
        Get
            If Me.IsColumnNull(ColumnNames.MITAD) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.MITAD)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.MITAD)
            Else
                Me.MITAD = MyBase.SetIntegerAsString(ColumnNames.MITAD, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_DIVISION As String
        Get
            If Me.IsColumnNull(ColumnNames.DIVISION) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.DIVISION)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.DIVISION)
            Else
                Me.DIVISION = MyBase.SetIntegerAsString(ColumnNames.DIVISION, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_PERSONAS As String
        Get
            If Me.IsColumnNull(ColumnNames.PERSONAS) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.PERSONAS)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.PERSONAS)
            Else
                ' PERSONAS is the last string property and uses the decimal pattern, matching its
                ' Decimal type.
                Me.PERSONAS = MyBase.SetDecimalAsString(ColumnNames.PERSONAS, Value)
            End If
        End Set
    End Property

#End Region  

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters on the owning entity's Query, keeping one cached WhereParameter per
    ''' column so that naming a column through this class again refers to the same condition.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            ' The entity passed in is the one whose Query receives every parameter this clause
            ' creates; the Where property passes Me.
            Me._entity = entity
        End Sub
		
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                ' The tear-off object is created once per clause and reused; it holds nothing but
                ' the clause reference.
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

#Region "TearOff's"
        ''' <summary>
        ''' Every property read here creates a new WhereParameter with Equal as its operand and adds
        ''' it to the query at once, so reading the same property twice adds two separate conditions
        ''' on that column, which is how two tests on one column, such as two on VALOR, can be set
        ''' up.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub

            Public ReadOnly Property ID() As WhereParameter
                Get
                    ' The column constant names the column to test, and the Parameters entry
                    ' supplies the SQL type and size the comparison value will be sent with.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ID, Parameters.ID, WhereParameter.Operand.Equal)
                    ' Adding happens inside the getter, so merely reading the property changes the
                    ' query, even if the returned parameter is never given a value.
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property NUMERO() As WhereParameter
                Get
                    ' A NUMERO filter is sent with the fixed-length Char(12) type taken from
                    ' Parameters.NUMERO.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property REFERENCIA() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property DESCRIPCION() As WhereParameter
                Get
                    ' A DESCRIPCION filter value is sent as VarChar(78), so text longer than 78
                    ' characters is cut before it reaches the server.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property VALOR() As WhereParameter
                Get
                    ' VALOR is compared with an exact Equal on a Decimal value, not a range.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property CANTIDAD() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD, WhereParameter.Operand.Equal)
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

            Public ReadOnly Property TARIFAIVA() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property NUMEROREMISION() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.NUMEROREMISION, Parameters.NUMEROREMISION, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property ENSAMBLADO() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property ANULADO() As WhereParameter
                Get
                    ' Filtering on ANULADO uses an Int parameter, so the comparison value must be
                    ' an integer.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property NUMEROPEDIDO() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.NUMEROPEDIDO, Parameters.NUMEROPEDIDO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property CCOSTOS() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property SERIE() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.SERIE, Parameters.SERIE, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property DOLARES() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.DOLARES, Parameters.DOLARES, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property CODIGOPROD() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.CODIGOPROD, Parameters.CODIGOPROD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property PLANPROD() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.PLANPROD, Parameters.PLANPROD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property DESCRIPCIONDOS() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCIONDOS, Parameters.DESCRIPCIONDOS, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property BASE() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.BASE, Parameters.BASE, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property MITAD() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.MITAD, Parameters.MITAD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property DIVISION() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.DIVISION, Parameters.DIVISION, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property PERSONAS() As WhereParameter
                Get
                    ' PERSONAS is the last tear-off, again an Equal test sent with the Decimal
                    ' parameter type.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.PERSONAS, Parameters.PERSONAS, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property


            ''' <summary>
            ''' Back reference used to reach the owning clause's private _entity field, which a
            ''' nested class is allowed to read.
            ''' </summary>
            Private _clause As WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read goes through TearOff and adds the parameter to the query; later reads
        ''' return the cached object without adding again, so reading Where.ID twice still yields
        ''' one condition.
        ''' </summary>
        Public ReadOnly Property ID() As WhereParameter
            Get
                If _ID_W Is Nothing Then
                    _ID_W = TearOff.ID
                End If
                Return _ID_W
            End Get
        End Property

        ''' <summary>
        ''' Reading Where.NUMERO and then Where.REFERENCIA adds two different conditions, one per
        ''' column; how they are joined is left to the query in the base class.
        ''' </summary>
        Public ReadOnly Property NUMERO() As WhereParameter
            Get
                If _NUMERO_W Is Nothing Then
                    _NUMERO_W = TearOff.NUMERO
                End If
                Return _NUMERO_W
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

        ''' <summary>
        ''' After WhereClauseReset the cache is Nothing again, so the next Where.VALOR read creates
        ''' and adds a brand-new parameter.
        ''' </summary>
        Public ReadOnly Property VALOR() As WhereParameter
            Get
                If _VALOR_W Is Nothing Then
                    _VALOR_W = TearOff.VALOR
                End If
                Return _VALOR_W
            End Get
        End Property

        Public ReadOnly Property CANTIDAD() As WhereParameter
            Get
                If _CANTIDAD_W Is Nothing Then
                    _CANTIDAD_W = TearOff.CANTIDAD
                End If
                Return _CANTIDAD_W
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

        Public ReadOnly Property TARIFAIVA() As WhereParameter
            Get
                If _TARIFAIVA_W Is Nothing Then
                    _TARIFAIVA_W = TearOff.TARIFAIVA
                End If
                Return _TARIFAIVA_W
            End Get
        End Property

        Public ReadOnly Property NUMEROREMISION() As WhereParameter
            Get
                If _NUMEROREMISION_W Is Nothing Then
                    _NUMEROREMISION_W = TearOff.NUMEROREMISION
                End If
                Return _NUMEROREMISION_W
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

        Public ReadOnly Property ANULADO() As WhereParameter
            Get
                If _ANULADO_W Is Nothing Then
                    _ANULADO_W = TearOff.ANULADO
                End If
                Return _ANULADO_W
            End Get
        End Property

        Public ReadOnly Property NUMEROPEDIDO() As WhereParameter
            Get
                If _NUMEROPEDIDO_W Is Nothing Then
                    _NUMEROPEDIDO_W = TearOff.NUMEROPEDIDO
                End If
                Return _NUMEROPEDIDO_W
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

        Public ReadOnly Property DOLARES() As WhereParameter
            Get
                If _DOLARES_W Is Nothing Then
                    _DOLARES_W = TearOff.DOLARES
                End If
                Return _DOLARES_W
            End Get
        End Property

        Public ReadOnly Property CODIGOPROD() As WhereParameter
            Get
                If _CODIGOPROD_W Is Nothing Then
                    _CODIGOPROD_W = TearOff.CODIGOPROD
                End If
                Return _CODIGOPROD_W
            End Get
        End Property

        Public ReadOnly Property PLANPROD() As WhereParameter
            Get
                If _PLANPROD_W Is Nothing Then
                    _PLANPROD_W = TearOff.PLANPROD
                End If
                Return _PLANPROD_W
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONDOS() As WhereParameter
            Get
                If _DESCRIPCIONDOS_W Is Nothing Then
                    _DESCRIPCIONDOS_W = TearOff.DESCRIPCIONDOS
                End If
                Return _DESCRIPCIONDOS_W
            End Get
        End Property

        Public ReadOnly Property BASE() As WhereParameter
            Get
                If _BASE_W Is Nothing Then
                    _BASE_W = TearOff.BASE
                End If
                Return _BASE_W
            End Get
        End Property

        Public ReadOnly Property MITAD() As WhereParameter
            Get
                If _MITAD_W Is Nothing Then
                    _MITAD_W = TearOff.MITAD
                End If
                Return _MITAD_W
            End Get
        End Property

        Public ReadOnly Property DIVISION() As WhereParameter
            Get
                If _DIVISION_W Is Nothing Then
                    _DIVISION_W = TearOff.DIVISION
                End If
                Return _DIVISION_W
            End Get
        End Property

        ''' <summary>
        ''' Like the other cached properties, this returns the object already in the query, so a
        ''' value set on it later still affects that same condition.
        ''' </summary>
        Public ReadOnly Property PERSONAS() As WhereParameter
            Get
                If _PERSONAS_W Is Nothing Then
                    _PERSONAS_W = TearOff.PERSONAS
                End If
                Return _PERSONAS_W
            End Get
        End Property

        ''' <summary>
        ''' One slot per column; Nothing means that column has no cached condition yet.
        ''' </summary>
        Private _ID_W As WhereParameter = Nothing
        Private _NUMERO_W As WhereParameter = Nothing
        Private _REFERENCIA_W As WhereParameter = Nothing
        Private _DESCRIPCION_W As WhereParameter = Nothing
        Private _VALOR_W As WhereParameter = Nothing
        Private _CANTIDAD_W As WhereParameter = Nothing
        Private _DESCUENTO_W As WhereParameter = Nothing
        Private _TARIFAIVA_W As WhereParameter = Nothing
        Private _NUMEROREMISION_W As WhereParameter = Nothing
        Private _ENSAMBLADO_W As WhereParameter = Nothing
        Private _ANULADO_W As WhereParameter = Nothing
        Private _NUMEROPEDIDO_W As WhereParameter = Nothing
        Private _CCOSTOS_W As WhereParameter = Nothing
        Private _UNIDADMEDIDA_W As WhereParameter = Nothing
        Private _SERIE_W As WhereParameter = Nothing
        Private _DOLARES_W As WhereParameter = Nothing
        Private _CODIGOPROD_W As WhereParameter = Nothing
        Private _PLANPROD_W As WhereParameter = Nothing
        Private _DESCRIPCIONDOS_W As WhereParameter = Nothing
        Private _BASE_W As WhereParameter = Nothing
        Private _MITAD_W As WhereParameter = Nothing
        Private _DIVISION_W As WhereParameter = Nothing
        Private _PERSONAS_W As WhereParameter = Nothing


        ''' <summary>
        ''' Clears every cached parameter and then flushes the query's where parameters, keeping
        ''' both sides in step: clearing only the cache would leave old conditions in the query, and
        ''' flushing only the query would let the cache hand out parameters that are no longer in
        ''' it.
        ''' </summary>
        Public Sub WhereClauseReset()

        _ID_W = Nothing
        _NUMERO_W = Nothing
        _REFERENCIA_W = Nothing
        _DESCRIPCION_W = Nothing
        _VALOR_W = Nothing
        _CANTIDAD_W = Nothing
        _DESCUENTO_W = Nothing
        _TARIFAIVA_W = Nothing
        _NUMEROREMISION_W = Nothing
        _ENSAMBLADO_W = Nothing
        _ANULADO_W = Nothing
        _NUMEROPEDIDO_W = Nothing
        _CCOSTOS_W = Nothing
        _UNIDADMEDIDA_W = Nothing
        _SERIE_W = Nothing
        _DOLARES_W = Nothing
        _CODIGOPROD_W = Nothing
        _PLANPROD_W = Nothing
        _DESCRIPCIONDOS_W = Nothing
        _BASE_W = Nothing
        _MITAD_W = Nothing
        _DIVISION_W = Nothing
        _PERSONAS_W = Nothing
            ' The query flush removes every condition the tear-off properties added, including
            ' ones added twice through TearOff and never cached here.
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' The owning entity; read by the nested tear-off class through its _clause reference to
        ''' reach the Query.
        ''' </summary>
        Private _entity As BusinessEntity
        ''' <summary>
        ''' Set on the first TearOff read and kept for the life of this clause.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter
    End Class	

    ''' <summary>
    ''' Created on first use and reused until FlushData sets the backing field back to Nothing.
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
    ''' Holds the single WhereClause for this entity between FlushData calls.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Same structure as WhereClause, but collects AggregateParameter objects on the query: one
    ''' cached per column in this class, and a new one on every tear-off read.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            ' The entity whose Query receives the aggregate parameters; the Aggregate property
            ' passes Me.
            Me._entity = entity
        End Sub
	
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' As with the where tear-offs, each read creates a new AggregateParameter and adds it to
        ''' the query immediately, so two reads of one column add two aggregates.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

            Public ReadOnly Property ID() As AggregateParameter
                Get
                    ' No operand is given here, unlike the where parameters; the constructor
                    ' receives only the column name and the typed Parameters entry.
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.ID, Parameters.ID)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property NUMERO() As AggregateParameter
                Get
                    ' A NUMERO aggregate still carries the Char(12) parameter type, like every
                    ' aggregate here, which carries its column's type.
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property REFERENCIA() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property DESCRIPCION() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property VALOR() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property CANTIDAD() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property DESCUENTO() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property TARIFAIVA() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property NUMEROREMISION() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.NUMEROREMISION, Parameters.NUMEROREMISION)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property ENSAMBLADO() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property ANULADO() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property NUMEROPEDIDO() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.NUMEROPEDIDO, Parameters.NUMEROPEDIDO)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property CCOSTOS() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property SERIE() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.SERIE, Parameters.SERIE)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property DOLARES() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.DOLARES, Parameters.DOLARES)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property CODIGOPROD() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.CODIGOPROD, Parameters.CODIGOPROD)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property PLANPROD() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.PLANPROD, Parameters.PLANPROD)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property DESCRIPCIONDOS() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.DESCRIPCIONDOS, Parameters.DESCRIPCIONDOS)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property BASE() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.BASE, Parameters.BASE)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property MITAD() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.MITAD, Parameters.MITAD)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property DIVISION() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.DIVISION, Parameters.DIVISION)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property

            Public ReadOnly Property PERSONAS() As AggregateParameter
                Get
                    Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.PERSONAS, Parameters.PERSONAS)
                    Me._clause._entity.Query.AddAggregateParameter(aggParam)
                    Return aggParam
                End Get
            End Property


            ''' <summary>
            ''' Back reference used to reach the owning AggregateClause's private _entity field.
            ''' </summary>
            Private _clause As AggregateClause
        End Class
#End Region	

        ''' <summary>
        ''' Cached like the Where properties: the first read adds the aggregate to the query and
        ''' later reads return that same object.
        ''' </summary>
        Public ReadOnly Property ID() As AggregateParameter 
            Get
                If _ID_W Is Nothing Then
                    _ID_W = TearOff.ID
                End If
                Return _ID_W
            End Get
        End Property

        Public ReadOnly Property NUMERO() As AggregateParameter 
            Get
                If _NUMERO_W Is Nothing Then
                    _NUMERO_W = TearOff.NUMERO
                End If
                Return _NUMERO_W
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

        ''' <summary>
        ''' Reading Aggregate.VALOR repeatedly adds only one aggregate over VALOR; to get two over
        ''' VALOR use the TearOff property.
        ''' </summary>
        Public ReadOnly Property VALOR() As AggregateParameter 
            Get
                If _VALOR_W Is Nothing Then
                    _VALOR_W = TearOff.VALOR
                End If
                Return _VALOR_W
            End Get
        End Property

        Public ReadOnly Property CANTIDAD() As AggregateParameter 
            Get
                If _CANTIDAD_W Is Nothing Then
                    _CANTIDAD_W = TearOff.CANTIDAD
                End If
                Return _CANTIDAD_W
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

        Public ReadOnly Property TARIFAIVA() As AggregateParameter 
            Get
                If _TARIFAIVA_W Is Nothing Then
                    _TARIFAIVA_W = TearOff.TARIFAIVA
                End If
                Return _TARIFAIVA_W
            End Get
        End Property

        Public ReadOnly Property NUMEROREMISION() As AggregateParameter 
            Get
                If _NUMEROREMISION_W Is Nothing Then
                    _NUMEROREMISION_W = TearOff.NUMEROREMISION
                End If
                Return _NUMEROREMISION_W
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

        Public ReadOnly Property ANULADO() As AggregateParameter 
            Get
                If _ANULADO_W Is Nothing Then
                    _ANULADO_W = TearOff.ANULADO
                End If
                Return _ANULADO_W
            End Get
        End Property

        Public ReadOnly Property NUMEROPEDIDO() As AggregateParameter 
            Get
                If _NUMEROPEDIDO_W Is Nothing Then
                    _NUMEROPEDIDO_W = TearOff.NUMEROPEDIDO
                End If
                Return _NUMEROPEDIDO_W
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

        Public ReadOnly Property DOLARES() As AggregateParameter 
            Get
                If _DOLARES_W Is Nothing Then
                    _DOLARES_W = TearOff.DOLARES
                End If
                Return _DOLARES_W
            End Get
        End Property

        Public ReadOnly Property CODIGOPROD() As AggregateParameter 
            Get
                If _CODIGOPROD_W Is Nothing Then
                    _CODIGOPROD_W = TearOff.CODIGOPROD
                End If
                Return _CODIGOPROD_W
            End Get
        End Property

        Public ReadOnly Property PLANPROD() As AggregateParameter 
            Get
                If _PLANPROD_W Is Nothing Then
                    _PLANPROD_W = TearOff.PLANPROD
                End If
                Return _PLANPROD_W
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONDOS() As AggregateParameter 
            Get
                If _DESCRIPCIONDOS_W Is Nothing Then
                    _DESCRIPCIONDOS_W = TearOff.DESCRIPCIONDOS
                End If
                Return _DESCRIPCIONDOS_W
            End Get
        End Property

        Public ReadOnly Property BASE() As AggregateParameter 
            Get
                If _BASE_W Is Nothing Then
                    _BASE_W = TearOff.BASE
                End If
                Return _BASE_W
            End Get
        End Property

        Public ReadOnly Property MITAD() As AggregateParameter 
            Get
                If _MITAD_W Is Nothing Then
                    _MITAD_W = TearOff.MITAD
                End If
                Return _MITAD_W
            End Get
        End Property

        Public ReadOnly Property DIVISION() As AggregateParameter 
            Get
                If _DIVISION_W Is Nothing Then
                    _DIVISION_W = TearOff.DIVISION
                End If
                Return _DIVISION_W
            End Get
        End Property

        Public ReadOnly Property PERSONAS() As AggregateParameter 
            Get
                If _PERSONAS_W Is Nothing Then
                    _PERSONAS_W = TearOff.PERSONAS
                End If
                Return _PERSONAS_W
            End Get
        End Property

        ''' <summary>
        ''' These fields carry the same names as those in WhereClause but belong to this class and
        ''' hold AggregateParameter objects.
        ''' </summary>
        Private _ID_W As AggregateParameter = Nothing
        Private _NUMERO_W As AggregateParameter = Nothing
        Private _REFERENCIA_W As AggregateParameter = Nothing
        Private _DESCRIPCION_W As AggregateParameter = Nothing
        Private _VALOR_W As AggregateParameter = Nothing
        Private _CANTIDAD_W As AggregateParameter = Nothing
        Private _DESCUENTO_W As AggregateParameter = Nothing
        Private _TARIFAIVA_W As AggregateParameter = Nothing
        Private _NUMEROREMISION_W As AggregateParameter = Nothing
        Private _ENSAMBLADO_W As AggregateParameter = Nothing
        Private _ANULADO_W As AggregateParameter = Nothing
        Private _NUMEROPEDIDO_W As AggregateParameter = Nothing
        Private _CCOSTOS_W As AggregateParameter = Nothing
        Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
        Private _SERIE_W As AggregateParameter = Nothing
        Private _DOLARES_W As AggregateParameter = Nothing
        Private _CODIGOPROD_W As AggregateParameter = Nothing
        Private _PLANPROD_W As AggregateParameter = Nothing
        Private _DESCRIPCIONDOS_W As AggregateParameter = Nothing
        Private _BASE_W As AggregateParameter = Nothing
        Private _MITAD_W As AggregateParameter = Nothing
        Private _DIVISION_W As AggregateParameter = Nothing
        Private _PERSONAS_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Same two-step reset as WhereClauseReset, applied to aggregates: clear every cache, then
        ''' flush so the cache and the query both end empty.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _ID_W = Nothing
        _NUMERO_W = Nothing
        _REFERENCIA_W = Nothing
        _DESCRIPCION_W = Nothing
        _VALOR_W = Nothing
        _CANTIDAD_W = Nothing
        _DESCUENTO_W = Nothing
        _TARIFAIVA_W = Nothing
        _NUMEROREMISION_W = Nothing
        _ENSAMBLADO_W = Nothing
        _ANULADO_W = Nothing
        _NUMEROPEDIDO_W = Nothing
        _CCOSTOS_W = Nothing
        _UNIDADMEDIDA_W = Nothing
        _SERIE_W = Nothing
        _DOLARES_W = Nothing
        _CODIGOPROD_W = Nothing
        _PLANPROD_W = Nothing
        _DESCRIPCIONDOS_W = Nothing
        _BASE_W = Nothing
        _MITAD_W = Nothing
        _DIVISION_W = Nothing
        _PERSONAS_W = Nothing

            ' Removes every aggregate parameter held by the entity's Query, whether added through
            ' the cached properties or through TearOff.
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        ''' <summary>
        ''' The owning entity, reached from the tear-off class through its _clause field.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter

    End Class	

    ''' <summary>
    ''' Created on the first read and reset to Nothing by FlushData, so each entity has at most one
    ''' AggregateClause at a time.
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

#Region "Commands"
    Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        ' The name is built with the same bracketed prefix scheme as the load procedures.
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_TBLDETALLESFACTURASInsert]"

        CreateParameters(cmd)

        Dim p As SqlParameter
        ' The lookup key is the name "@ID", taken from a fresh Parameters.ID object; the parameter
        ' actually changed is the one CreateParameters already added to this command.
        p = cmd.Parameters(Parameters.ID.ParameterName)
        ' As an output bound to the ID column, @ID no longer sends the row's value; the value the
        ' procedure sets can be copied back into the row's ID column when the insert runs through
        ' a data adapter, which is how a new line gets its key.
        p.Direction = ParameterDirection.Output

        Return cmd

    End Function

    ''' <summary>
    ''' Update sends every column, including ID, as plain input, so the procedure receives the key
    ''' to find the row together with every new value; no parameter is an output here.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_TBLDETALLESFACTURASUpdate]"

        CreateParameters(cmd)

        Return cmd

    End Function

    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_TBLDETALLESFACTURASDelete]"

        Dim p As SqlParameter
        ' Added here directly rather than through CreateParameters, so the delete command carries
        ' exactly one parameter.
        p = cmd.Parameters.Add(Parameters.ID)
        p.SourceColumn = ColumnNames.ID
        p.SourceVersion = DataRowVersion.Current

        Return cmd

    End Function

    ''' <summary>
    ''' Adds one input parameter per column, each with SourceColumn set so its value is filled from
    ''' the matching column of the row being saved, and SourceVersion Current so the row's present
    ''' values are used; SqlClient matches stored procedure parameters by name, so their order here
    ''' is not what links them to the procedure.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)

        Dim p As SqlParameter
        ' ID goes in like every other column; GetInsertCommand relies on finding it under "@ID"
        ' afterwards to change its direction.
        p = cmd.Parameters.Add(Parameters.ID)
        p.SourceColumn = ColumnNames.ID
        p.SourceVersion = DataRowVersion.Current

        ' Each block takes a fresh parameter from Parameters, so the insert and update commands
        ' never share a SqlParameter object.
        p = cmd.Parameters.Add(Parameters.NUMERO)
        p.SourceColumn = ColumnNames.NUMERO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.REFERENCIA)
        p.SourceColumn = ColumnNames.REFERENCIA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DESCRIPCION)
        p.SourceColumn = ColumnNames.DESCRIPCION
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.VALOR)
        p.SourceColumn = ColumnNames.VALOR
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CANTIDAD)
        p.SourceColumn = ColumnNames.CANTIDAD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DESCUENTO)
        p.SourceColumn = ColumnNames.DESCUENTO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TARIFAIVA)
        p.SourceColumn = ColumnNames.TARIFAIVA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NUMEROREMISION)
        p.SourceColumn = ColumnNames.NUMEROREMISION
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
        p.SourceColumn = ColumnNames.ENSAMBLADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ANULADO)
        p.SourceColumn = ColumnNames.ANULADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NUMEROPEDIDO)
        p.SourceColumn = ColumnNames.NUMEROPEDIDO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CCOSTOS)
        p.SourceColumn = ColumnNames.CCOSTOS
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
        p.SourceColumn = ColumnNames.UNIDADMEDIDA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.SERIE)
        p.SourceColumn = ColumnNames.SERIE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DOLARES)
        p.SourceColumn = ColumnNames.DOLARES
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CODIGOPROD)
        p.SourceColumn = ColumnNames.CODIGOPROD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.PLANPROD)
        p.SourceColumn = ColumnNames.PLANPROD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DESCRIPCIONDOS)
        p.SourceColumn = ColumnNames.DESCRIPCIONDOS
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.BASE)
        p.SourceColumn = ColumnNames.BASE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.MITAD)
        p.SourceColumn = ColumnNames.MITAD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DIVISION)
        p.SourceColumn = ColumnNames.DIVISION
        p.SourceVersion = DataRowVersion.Current

        ' PERSONAS is the last of the 23 columns; a column added to the table needs its own
        ' Parameters entry, ColumnNames constant and block here, or Insert and Update will not
        ' send it.
        p = cmd.Parameters.Add(Parameters.PERSONAS)
        p.SourceColumn = ColumnNames.PERSONAS
        p.SourceVersion = DataRowVersion.Current

    End Sub
#End Region

End Class
