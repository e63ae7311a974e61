' Maps rows of the TBLMESAS table onto a dOOdads SqlClientEntity that a derived class must
' inherit. The table has a CODIGO key, NOMBRE, DESCRIPCION and ZONARESTAURANTE text columns, and
' an integer ORDEN. Reads run stored procedures whose names are built from the
' SchemaStoredProcedure prefix, while insert, update and delete commands are returned to the base
' class with parameters bound to row columns. Filters and aggregates are built through the lazily
' created Where and Aggregate objects, whose per-column properties register parameters on the
' entity's Query until FlushData or a reset clears them. Each column is also exposed as text
' through an s_ property that treats database null as an empty string.
Imports MyGeneration.dOOdads
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

''' <summary>
''' Declared MustInherit, so callers use a derived class; every column read or write below goes
''' through SqlClientEntity members, addressed by the constants in ColumnNames.
''' </summary>
Public MustInherit Class _TBLMESAS
    Inherits SqlClientEntity

    Public Sub New()
        ' Both names are set to the table name in the constructor, so they are in place before any
        ' load, query or save.
        Me.QuerySource = "TBLMESAS"
        Me.MappingName = "TBLMESAS"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds at most one cached WhereParameter per column, five in all; the parameters themselves
    ''' are kept on the entity's Query, reached through _entity.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Every getter in this class creates and registers a new WhereParameter on each read, so
        ''' repeated reads stack several conditions on one column, for example two ORDEN conditions
        ''' giving a range.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
	
            Public ReadOnly Property CODIGO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO)
                    ' Adding the parameter to the Query is a side effect of reading the property,
                    ' so even an unused result still becomes part of the query.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NOMBRE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DESCRIPCION() As WhereParameter
                Get
                    ' DESCRIPCION uses the same 255-character VarChar parameter shape as NOMBRE.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ORDEN() As WhereParameter
                Get
                    ' ORDEN is the one integer column, so its condition carries an Int parameter
                    ' instead of a VarChar one.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ORDEN, Parameters.ORDEN)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ZONARESTAURANTE() As WhereParameter
                Get
                    ' ZONARESTAURANTE shares CODIGO's VarChar size of 6.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONARESTAURANTE, Parameters.ZONARESTAURANTE)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read obtains the parameter from TearOff and caches it; later reads return the
        ''' same object without registering another, so assigning its value again edits that one
        ''' condition.
        ''' </summary>
        Public ReadOnly Property CODIGO() As WhereParameter 
            Get
                If _CODIGO_W is Nothing Then
                    _CODIGO_W = TearOff.CODIGO
                End If
                Return _CODIGO_W
            End Get
        End Property

        Public ReadOnly Property NOMBRE() As WhereParameter 
            Get
                If _NOMBRE_W Is Nothing Then
                    _NOMBRE_W = TearOff.NOMBRE
                End If
                Return _NOMBRE_W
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

        Public ReadOnly Property ORDEN() As WhereParameter 
            Get
                If _ORDEN_W Is Nothing Then
                    _ORDEN_W = TearOff.ORDEN
                End If
                Return _ORDEN_W
            End Get
        End Property

        Public ReadOnly Property ZONARESTAURANTE() As WhereParameter 
            Get
                If _ZONARESTAURANTE_W Is Nothing Then
                    _ZONARESTAURANTE_W = TearOff.ZONARESTAURANTE
                End If
                Return _ZONARESTAURANTE_W
            End Get
        End Property

        ''' <summary>
        ''' One cache field per column; Nothing means that column has no cached condition yet, and
        ''' each getter above tests for it.
        ''' </summary>
        Private _CODIGO_W As WhereParameter = Nothing
        Private _NOMBRE_W As WhereParameter = Nothing
        Private _DESCRIPCION_W As WhereParameter = Nothing
        Private _ORDEN_W As WhereParameter = Nothing
        Private _ZONARESTAURANTE_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears every cache field and then the Query's where list; doing only one half would
        ''' either leave old conditions in the query or let the getters return parameters the Query
        ''' no longer holds.
        ''' </summary>
        Public Sub WhereClauseReset()

        _CODIGO_W = Nothing
        _NOMBRE_W = Nothing
        _DESCRIPCION_W = Nothing
        _ORDEN_W = Nothing
        _ZONARESTAURANTE_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        Private _entity As BusinessEntity
	
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        Private _tearOff As TearOffWhereParameter
        ''' <summary>
        ''' Built once per WhereClause and reused; the clause passes itself in so the tear-off
        ''' reaches the same entity's Query.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

    End Class	

    ''' <summary>
    ''' Lazily created and kept until FlushData sets the field back to Nothing.
    ''' </summary>
    Public ReadOnly Property Where As WhereClause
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
    ''' Same structure as WhereClause, but each parameter is added to the Query's aggregate list
    ''' instead of its where list.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' As with the where tear-off, each read adds another AggregateParameter, so reading ORDEN
        ''' twice yields two separate aggregate entries on ORDEN.
        ''' </summary>
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
	
		
            Public ReadOnly Property CODIGO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NOMBRE() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DESCRIPCION() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ORDEN() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ORDEN, Parameters.ORDEN)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ZONARESTAURANTE() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONARESTAURANTE, Parameters.ZONARESTAURANTE)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property


            Private _clause as AggregateClause
        End Class
#End Region	

        ''' <summary>
        ''' Cached after the first read, so repeated reads return one shared aggregate entry instead
        ''' of adding more.
        ''' </summary>
        Public ReadOnly Property CODIGO() As AggregateParameter 
            Get
                If _CODIGO_W Is Nothing Then
                    _CODIGO_W = TearOff.CODIGO
                End If
                Return _CODIGO_W
            End Get
        End Property

        Public ReadOnly Property NOMBRE() As AggregateParameter 
            Get
                If _NOMBRE_W Is Nothing Then
                    _NOMBRE_W = TearOff.NOMBRE
                End If
                Return _NOMBRE_W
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

        Public ReadOnly Property ORDEN() As AggregateParameter 
            Get
                If _ORDEN_W Is Nothing Then
                    _ORDEN_W = TearOff.ORDEN
                End If
                Return _ORDEN_W
            End Get
        End Property

        Public ReadOnly Property ZONARESTAURANTE() As AggregateParameter 
            Get
                If _ZONARESTAURANTE_W Is Nothing Then
                    _ZONARESTAURANTE_W = TearOff.ZONARESTAURANTE
                End If
                Return _ZONARESTAURANTE_W
            End Get
        End Property

        Private _CODIGO_W As AggregateParameter = Nothing
        Private _NOMBRE_W As AggregateParameter = Nothing
        Private _DESCRIPCION_W As AggregateParameter = Nothing
        Private _ORDEN_W As AggregateParameter = Nothing
        Private _ZONARESTAURANTE_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Resets the cached aggregate fields and then flushes the Query's aggregate list, keeping
        ''' the caches and the Query consistent.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _CODIGO_W = Nothing
        _NOMBRE_W = Nothing
        _DESCRIPCION_W = Nothing
        _ORDEN_W = Nothing
        _ZONARESTAURANTE_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        Private _entity As BusinessEntity
	
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        Private _tearOff As TearOffAggregateParameter
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

    End Class	

    Public ReadOnly Property Aggregate As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
	
            Return _aggregateClause
        End Get
    End Property
	
    Private _aggregateClause As AggregateClause = Nothing
#End Region	

    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' Dropping both clause objects before the base flush makes the next Where or Aggregate access
    ''' start with empty caches.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData
    End Sub

    Public Function LoadAll() As Boolean

        Dim params As ListDictionary = Nothing
        
        ' No arguments are passed; with a prefix of "dbo." the procedure text becomes
        ' "[dbo.proc_TBLMESASLoadAll]".
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLMESASLoadAll]", params)

    End Function


    ''' <summary>
    ''' The key is text even though it names a row; the parameter sent with it is VarChar of size 6.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

        Dim params As ListDictionary = New ListDictionary()
        ' The dictionary key is a new SqlParameter describing @CODIGO; the value is the key text
        ' supplied by the caller.
        params.Add(_TBLMESAS.Parameters.CODIGO, CODIGO)

		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLMESASLoadByPrimaryKey]", params)

    End Function

#Region "Parameters"
    ''' <summary>
    ''' Each shared property returns a fresh SqlParameter on every read, because one SqlParameter
    ''' cannot belong to two parameter collections; these name, type and size triples must match the
    ''' stored procedures.
    ''' </summary>
    Protected class Parameters 
		
        Public Shared ReadOnly Property CODIGO As SqlParameter
            Get
                ' Size 6 here and for ZONARESTAURANTE, against 255 for the two descriptive text
                ' columns.
                Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 6)
            End Get
        End Property

        Public Shared ReadOnly Property NOMBRE As SqlParameter
            Get
                Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 255)
            End Get
        End Property

        Public Shared ReadOnly Property DESCRIPCION As SqlParameter
            Get
                Return New SqlParameter("@DESCRIPCION", SqlDbType.VarChar, 255)
            End Get
        End Property

        Public Shared ReadOnly Property ORDEN As SqlParameter
            Get
                Return New SqlParameter("@ORDEN", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property ZONARESTAURANTE As SqlParameter
            Get
                Return New SqlParameter("@ZONARESTAURANTE", SqlDbType.VarChar, 6)
            End Get
        End Property

    End Class
#End Region	

#Region "ColumnNames"
    Public class ColumnNames
        
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const ORDEN As String = "ORDEN"
        Public Const ZONARESTAURANTE As String = "ZONARESTAURANTE"

        ''' <summary>
        ''' Filled on the first call and reused after; names are identical in this table, so a known
        ''' column returns the same text and any other name returns Nothing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
				
                ht(CODIGO) = _TBLMESAS.PropertyNames.CODIGO
                ht(NOMBRE) = _TBLMESAS.PropertyNames.NOMBRE
                ht(DESCRIPCION) = _TBLMESAS.PropertyNames.DESCRIPCION
                ht(ORDEN) = _TBLMESAS.PropertyNames.ORDEN
                ht(ZONARESTAURANTE) = _TBLMESAS.PropertyNames.ZONARESTAURANTE

            End If
            Return CType(ht(columnName),String)

        End Function

        Shared Private ht As Hashtable = Nothing		
    End Class
#End Region	
	
#Region "PropertyNames"
    Public class PropertyNames
        
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const ORDEN As String = "ORDEN"
        Public Const ZONARESTAURANTE As String = "ZONARESTAURANTE"

        ''' <summary>
        ''' Reverse lookup with its own lazily filled hashtable; unknown property names return
        ''' Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
				
                ht(CODIGO) = _TBLMESAS.ColumnNames.CODIGO
                ht(NOMBRE) = _TBLMESAS.ColumnNames.NOMBRE
                ht(DESCRIPCION) = _TBLMESAS.ColumnNames.DESCRIPCION
                ht(ORDEN) = _TBLMESAS.ColumnNames.ORDEN
                ht(ZONARESTAURANTE) = _TBLMESAS.ColumnNames.ZONARESTAURANTE

            End If
            Return CType(ht(propertyName),String)

        End Function

        Shared Private ht As Hashtable = Nothing		
    End Class
#End Region	
	
#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the string-typed s_ properties, one per column.
    ''' </summary>
    Public class StringPropertyNames
        
        Public Const CODIGO As String = "s_CODIGO"
        Public Const NOMBRE As String = "s_NOMBRE"
        Public Const DESCRIPCION As String = "s_DESCRIPCION"
        Public Const ORDEN As String = "s_ORDEN"
        Public Const ZONARESTAURANTE As String = "s_ZONARESTAURANTE"

    End Class
#End Region		
	
#Region "Properties" 
    Public Overridable Property CODIGO As String
        Get
            Return MyBase.GetString(ColumnNames.CODIGO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CODIGO, Value)
        End Set
    End Property

    Public Overridable Property NOMBRE As String
        Get
            Return MyBase.GetString(ColumnNames.NOMBRE)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.NOMBRE, Value)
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
    ''' Unlike the other columns, ORDEN is read and written through the base class's integer
    ''' accessors.
    ''' </summary>
    Public Overridable Property ORDEN As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.ORDEN)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.ORDEN, Value)
        End Set
    End Property

    Public Overridable Property ZONARESTAURANTE As String
        Get
            Return MyBase.GetString(ColumnNames.ZONARESTAURANTE)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.ZONARESTAURANTE, Value)
        End Set
    End Property


    ''' <summary>
    ''' A null column reads as String.Empty, and writing String.Empty or Nothing (equal to
    ''' String.Empty in a VB comparison) stores null; the s_ properties therefore cannot tell an
    ''' empty string from a null.
    ''' </summary>
    Public Overridable Property s_CODIGO As String
        Get
            If Me.IsColumnNull(ColumnNames.CODIGO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CODIGO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.CODIGO)
            Else
                ' Writing through Me.CODIGO instead of the base setter means an override of CODIGO
                ' in a derived class still sees the value.
                Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_NOMBRE As String
        Get
            If Me.IsColumnNull(ColumnNames.NOMBRE) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.NOMBRE)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.NOMBRE)
            Else
                Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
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

    ''' <summary>
    ''' Exposes the integer ORDEN as text: null reads as String.Empty and String.Empty writes null,
    ''' so callers can clear the column without an Integer value.
    ''' </summary>
    Public Overridable Property s_ORDEN As String
        Get
            If Me.IsColumnNull(ColumnNames.ORDEN) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.ORDEN)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.ORDEN)
            Else
                ' SetIntegerAsString turns the text into an Integer, which is then stored through
                ' the overridable ORDEN property.
                Me.ORDEN = MyBase.SetIntegerAsString(ColumnNames.ORDEN, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_ZONARESTAURANTE As String
        Get
            If Me.IsColumnNull(ColumnNames.ZONARESTAURANTE) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.ZONARESTAURANTE)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.ZONARESTAURANTE)
            Else
                Me.ZONARESTAURANTE = MyBase.SetStringAsString(ColumnNames.ZONARESTAURANTE, Value)
            End If
        End Set
    End Property


#End Region  

    ''' <summary>
    ''' Insert and update share the full parameter set from CreateParameters and differ only in
    ''' procedure name.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMESASInsert]"

        Me.CreateParameters(cmd)

        Return cmd

    End Function


    Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMESASUpdate]"

        Me.CreateParameters(cmd)

        Return cmd

    End Function

    ''' <summary>
    ''' Delete binds only CODIGO, so the procedure identifies the row by its key alone.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMESASDelete]"

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current

        Return cmd

    End Function

    ''' <summary>
    ''' Adds one parameter per column, bound by SourceColumn to the column of the same name and by
    ''' SourceVersion to the row's current values, which an ADO.NET data adapter uses to fill each
    ''' parameter; adding a column means adding it here and to Parameters.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NOMBRE)
        p.SourceColumn = ColumnNames.NOMBRE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DESCRIPCION)
        p.SourceColumn = ColumnNames.DESCRIPCION
        p.SourceVersion = DataRowVersion.Current

        ' ORDEN's parameter is an Int, so a data adapter fills it from the integer value held in
        ' the row.
        p = cmd.Parameters.Add(Parameters.ORDEN)
        p.SourceColumn = ColumnNames.ORDEN
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ZONARESTAURANTE)
        p.SourceColumn = ColumnNames.ZONARESTAURANTE
        p.SourceVersion = DataRowVersion.Current


    End Sub	

End Class
