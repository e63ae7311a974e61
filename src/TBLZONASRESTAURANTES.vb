' Maps the TBLZONASRESTAURANTES table (CODIGO, NOMBRE, ORDEN) onto a SqlClientEntity; the concrete
' TBLZONASRESTAURANTES class adds nothing, and the abstract _TBLZONASRESTAURANTES carries the
' mapping. Loads run stored procedures through LoadFromSql, typed and string properties read and
' write columns of the current row by the ColumnNames constants, and the base class asks for
' insert, update and delete commands whose parameters are bound to those same columns. Filters and
' aggregates go through lazily created Where and Aggregate objects that add parameters to the
' entity's Query, and FlushData drops both so they are rebuilt on next use.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
Imports Microsoft.VisualBasic
Imports System.Linq

Public Partial Class TBLZONASRESTAURANTES
    Inherits _TBLZONASRESTAURANTES
	
End Class

Partial Public MustInherit Class _TBLZONASRESTAURANTES
    Inherits SqlClientEntity

    ''' <summary>
    ''' QuerySource and MappingName both name the table, so dynamic queries and row mapping target
    ''' TBLZONASRESTAURANTES.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "TBLZONASRESTAURANTES"
        Me.MappingName = "TBLZONASRESTAURANTES"
    End Sub

    '=================================================================
    '  	Public Overrides Sub AddNew()
    '	Generated 03/14/2009 14:17:54
    '=================================================================
    '	
    '=================================================================
    Public Overrides Sub AddNew()
        MyBase.AddNew()

    End Sub

    Public Overrides Sub FlushData()
        ' Clearing the cached clause objects makes the next Where or Aggregate access build fresh
        ' ones tied to this entity, instead of reusing cached parameter objects from earlier data.
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub


    '
    'Generated from the following stored procedures
    '     "proc_TBLZONASRESTAURANTESLoadAll"
    '     "proc_TBLZONASRESTAURANTESLoadByPrimaryKey"
    ' Loading by both Primary Key(s) and also by other columns mixed, 
    ' i.e. (MULTI-PARAMS)
    ' Getting a Collection back, great for databinding or abstraction
    '
    Public Function LoadAll() As Boolean

        ' No parameters are passed, so the procedure decides the rows returned; the name is
        ' bracketed with the schema prefix, e.g. a prefix of "dbo." gives
        ' "[dbo.proc_TBLZONASRESTAURANTESLoadAll]".
        Dim parameters As ListDictionary = Nothing


        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLZONASRESTAURANTESLoadAll]", parameters)

    End Function

    '
    'Generated from the following stored procedures
    '     "proc_TBLZONASRESTAURANTESLoadAll"
    '     "proc_TBLZONASRESTAURANTESLoadByPrimaryKey"
    ' Loading by Primary Key(s)
    ' (Single hit to Sql Server except when part of a transaction)
    ' Getting a Single Record back, cool for unique results
    '
    Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

        ' CODIGO is the only key, sent as the VarChar(6) @CODIGO parameter; the Boolean result is
        ' whatever LoadFromSql reports.
        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_TBLZONASRESTAURANTES.Parameters.CODIGO, CODIGO)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLZONASRESTAURANTESLoadByPrimaryKey]", parameters)

    End Function

    Public ReadOnly Property Where() As WhereClause
        Get
            ' Created once per entity and kept until FlushData clears it, so parameters cached
            ' inside the clause persist across reads of Where.
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If

            Return _whereClause
        End Get
    End Property

    Private _whereClause As WhereClause = Nothing

    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If

            Return _aggregateClause
        End Get
    End Property

    ''' <summary>
    ''' Declared with Dim, which makes this field private; FlushData resets it alongside
    ''' _whereClause.
    ''' </summary>
    Dim _aggregateClause As AggregateClause = Nothing

#Region "Parameters"
    ''' <summary>
    ''' Each property returns a new SqlParameter on every call, because one SqlParameter can sit in
    ''' only one parameter collection; sharing one object between the insert, update and delete
    ''' commands would raise an ArgumentException.
    ''' </summary>
    Protected class Parameters
        
        Public Shared ReadOnly Property CODIGO As SqlParameter
            Get
                Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 6)
            End Get
        End Property

        Public Shared ReadOnly Property NOMBRE As SqlParameter
            Get
                Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 30)
            End Get
        End Property

        Public Shared ReadOnly Property ORDEN As SqlParameter
            Get
                ' Size 0 is passed for the Int parameter; the fixed-size type does not use a
                ' length.
                Return New SqlParameter("@ORDEN", SqlDbType.Int, 0)
            End Get
        End Property

    End Class
#End Region	

#Region "ColumnNames"
    Public class ColumnNames
        
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const ORDEN As String = "ORDEN"

        ''' <summary>
        ''' The lookup table is built on the first call and kept in a shared field for all later
        ''' calls. Column and property names are identical here, so "NOMBRE" maps to "NOMBRE"; an
        ''' unknown name finds no entry and returns Nothing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
                
                ht = new Hashtable
                
                ht(CODIGO) = _TBLZONASRESTAURANTES.PropertyNames.CODIGO
                ht(NOMBRE) = _TBLZONASRESTAURANTES.PropertyNames.NOMBRE
                ht(ORDEN) = _TBLZONASRESTAURANTES.PropertyNames.ORDEN

            End If
            
            Return CType(ht(columnName), String)

        End Function
        
        Shared Private ht As Hashtable = Nothing		
    End Class
#End Region	

#Region "PropertyNames"
    Public class PropertyNames
        
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const ORDEN As String = "ORDEN"

        ''' <summary>
        ''' Mirrors ColumnNames.ToPropertyName in the other direction, with its own lazily filled
        ''' shared table; unmatched names give Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing then
                
                ht = new Hashtable
                
                ht(CODIGO) = _TBLZONASRESTAURANTES.ColumnNames.CODIGO
                ht(NOMBRE) = _TBLZONASRESTAURANTES.ColumnNames.NOMBRE
                ht(ORDEN) = _TBLZONASRESTAURANTES.ColumnNames.ORDEN

            End If
            
            Return CType(ht(propertyName), String)

        End Function
        
        Shared Private ht As Hashtable = Nothing		
    End Class
#End Region	

#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ string-typed properties, each the column name with an "s_" prefix.
    ''' </summary>
    Public class StringPropertyNames
        
        Public Const CODIGO As String = "s_CODIGO"
        Public Const NOMBRE As String = "s_NOMBRE"
        Public Const ORDEN As String = "s_ORDEN"

    End Class
#End Region		

#Region "Properties"
    
    ''' <summary>
    ''' Typed accessors read and write the current row's column through the base class by its
    ''' ColumnNames constant.
    ''' </summary>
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

    Public Overridable Property ORDEN As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.ORDEN)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.ORDEN, Value)
        End Set
    End Property

    ''' <summary>
    ''' String view of CODIGO: a NULL column reads as String.Empty rather than going through
    ''' GetStringAsString.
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
            ' VB's = treats Nothing as equal to String.Empty, so assigning either Nothing or ""
            ' stores NULL in the column rather than an empty string.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.CODIGO)
            Else
                Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, value)
            End if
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
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.NOMBRE)
            Else
                Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, value)
            End if
        End Set
    End Property

    ''' <summary>
    ''' Lets ORDEN be bound as text: a NULL column reads as String.Empty, otherwise the integer is
    ''' formatted by GetIntegerAsString.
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
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.ORDEN)
            Else
                ' Non-empty text, e.g. "5", is handed to SetIntegerAsString and its return value
                ' is written through the typed ORDEN setter.
                Me.ORDEN = MyBase.SetIntegerAsString(ColumnNames.ORDEN, value)
            End if
        End Set
    End Property


#End Region  

#Region "String Properties"


#End Region  	

#Region "Where Clause"
    ''' <summary>
    ''' Holds the entity so each column's where parameter can be registered on that entity's Query.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
        ''' <summary>
        ''' A single TearOff object is created per clause and reused on later accesses.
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
        ''' Unlike the cached properties of WhereClause, each read here builds and registers a new
        ''' WhereParameter, so reading TearOff.CODIGO twice adds two CODIGO conditions to the query.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
                Public ReadOnly Property CODIGO() As WhereParameter
                    Get
                        ' The column name tells the query which column to filter; the typed
                        ' parameter carries the SQL type and size of the value.
                        Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO)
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

                Public ReadOnly Property ORDEN() As WhereParameter
                    Get
                        Dim where As WhereParameter = New WhereParameter(ColumnNames.ORDEN, Parameters.ORDEN)
                        Me._clause._entity.Query.AddWhereParemeter(where)
                        Return where
                    End Get
                End Property

			
            Private _clause as WhereClause
        End Class

        ''' <summary>
        ''' Cached: the first read registers a parameter through TearOff, and later reads return
        ''' that same object without adding another, until WhereClauseReset clears it.
        ''' </summary>
        Public ReadOnly Property CODIGO() As WhereParameter 
            Get
                If _CODIGO_W Is Nothing Then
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

        Public ReadOnly Property ORDEN() As WhereParameter 
            Get
                If _ORDEN_W Is Nothing Then
                    _ORDEN_W = TearOff.ORDEN
                End If
                Return _ORDEN_W
            End Get
        End Property

        Private _CODIGO_W As WhereParameter = Nothing
        Private _NOMBRE_W As WhereParameter = Nothing
        Private _ORDEN_W As WhereParameter = Nothing

        ''' <summary>
        ''' Both the local caches and the Query's where parameters are cleared; clearing only the
        ''' caches would leave old conditions in the query while new reads added duplicates.
        ''' </summary>
        Public Sub WhereClauseReset()

            _CODIGO_W = Nothing
            _NOMBRE_W = Nothing
            _ORDEN_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
    
        Private _entity As BusinessEntity
    End Class

    ''' <summary>
    ''' Counterpart of WhereClause for aggregates, registering AggregateParameter objects on the
    ''' entity's Query.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Private _tearOff As TearOffAggregateParameter

        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

                ''' <summary>
                ''' Each read creates and registers a new aggregate parameter; the local is named
                ''' where but holds an AggregateParameter.
                ''' </summary>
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

                Public ReadOnly Property ORDEN() As AggregateParameter
                    Get
                        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ORDEN, Parameters.ORDEN)
                        Me._clause._entity.Query.AddAggregateParameter(where)
                        Return where
                    End Get
                End Property

			
            Private _clause as AggregateClause
        End Class

        ''' <summary>
        ''' Cached like the where properties: one registration per column until
        ''' AggregateClauseReset.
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

        Public ReadOnly Property ORDEN() As AggregateParameter 
            Get
                If _ORDEN_W Is Nothing Then
                    _ORDEN_W = TearOff.ORDEN
                End If
                Return _ORDEN_W
            End Get
        End Property

        Private _CODIGO_W As AggregateParameter = Nothing
        Private _NOMBRE_W As AggregateParameter = Nothing
        Private _ORDEN_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Drops the cached aggregate parameters and flushes them from the Query, so the next reads
        ''' start a new aggregate set.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _CODIGO_W = Nothing
        _NOMBRE_W = Nothing
        _ORDEN_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub

        Private _entity As BusinessEntity

    End Class
#End Region	

#Region "Fields"
    Protected Overrides Function GetInsertCommand() as IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        ' Insert and update both bind all three columns through CreateParameters, so the stored
        ' procedures receive @CODIGO, @NOMBRE and @ORDEN.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLZONASRESTAURANTESInsert]"

        CreateParameters(cmd)

        Return cmd	
    End Function
    
    Protected Overrides Function GetUpdateCommand() as IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLZONASRESTAURANTESUpdate]"

        CreateParameters(cmd)

        Return Cmd
    End Function	
    
    Protected Overrides Function GetDeleteCommand() as IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLZONASRESTAURANTESDelete]"

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        ' Current version means the value sent is the row's present CODIGO rather than the value
        ' it had when loaded.
        p.SourceVersion = DataRowVersion.Current

        Return cmd
    End Function	
    
    ''' <summary>
    ''' Binds each parameter to its DataTable column via SourceColumn, so when the command runs for
    ''' a row, each parameter takes that row's current column value.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NOMBRE)
        p.SourceColumn = ColumnNames.NOMBRE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ORDEN)
        p.SourceColumn = ColumnNames.ORDEN
        p.SourceVersion = DataRowVersion.Current


    End Sub	
#End Region	

End Class
