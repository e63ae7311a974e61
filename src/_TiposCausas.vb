' Maps the TiposCausas table, with its Codigo and Nombre columns, onto the dOOdads SqlClientEntity
' base. It loads rows through stored procedures whose names are built from SchemaStoredProcedure,
' and exposes each column as a typed property and as an s_ string property. Nested WhereClause and
' AggregateClause objects add filter and aggregate parameters to the entity's Query when their
' properties are read. The insert, update and delete commands bind their parameters to row columns
' by SourceColumn. FlushData drops the cached clause objects.
Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so it cannot be created directly; a derived class supplies the concrete
''' entity.
''' </summary>
Public MustInherit Class _TiposCausas
    Inherits SqlClientEntity

    Public Sub New()
        Me.QuerySource = "TiposCausas"
        Me.MappingName = "TiposCausas"
    End Sub

#Region "Where Clause"
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Unlike the cached properties on WhereClause, every read here builds a new WhereParameter
        ''' and adds it to the query. Reading TearOff.Codigo twice therefore adds two Codigo
        ''' conditions, which lets a caller filter one column more than once.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub

            Public ReadOnly Property Codigo() As WhereParameter
                Get
                    ' Parameters.Codigo returns a new SqlParameter on each call, so every
                    ' condition carries its own parameter object. The operand starts as Equal.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Codigo, Parameters.Codigo, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Nombre() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Nombre, Parameters.Nombre, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read creates the parameter through TearOff and caches it. Later reads return
        ''' the same object, so the query gets only one Codigo condition until WhereClauseReset
        ''' clears the cache.
        ''' </summary>
        Public ReadOnly Property Codigo() As WhereParameter 
            Get
                If _Codigo_W Is Nothing Then
                    _Codigo_W = TearOff.Codigo
                End If
                Return _Codigo_W
            End Get
        End Property

        Public ReadOnly Property Nombre() As WhereParameter 
            Get
                If _Nombre_W Is Nothing Then
                    _Nombre_W = TearOff.Nombre
                End If
                Return _Nombre_W
            End Get
        End Property

        Private _Codigo_W As WhereParameter = Nothing
        Private _Nombre_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clearing only the fields would leave the old conditions in the query, and flushing only
        ''' the query would leave stale cached objects. Doing both lets the next property read
        ''' register a fresh condition.
        ''' </summary>
        Public Sub WhereClauseReset()

            _Codigo_W = Nothing
            _Nombre_W = Nothing
                Me._entity.Query.FlushWhereParameters()

        End Sub
    
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
        ''' <summary>
        ''' Created lazily, once per WhereClause. It holds a back reference so its properties can
        ''' reach the entity's Query.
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
        Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Follows the same scheme as WhereClause, but adds AggregateParameter objects through
    ''' AddAggregateParameter, and its reset calls FlushAggregateParameters.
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

        ''' <summary>
        ''' Cached like WhereClause.Codigo: the first read registers an aggregate on Codigo, and
        ''' later reads reuse it.
        ''' </summary>
        Public ReadOnly Property Codigo() As AggregateParameter 
            Get
                If _Codigo_W Is Nothing Then
                    _Codigo_W = TearOff.Codigo
                End If
                Return _Codigo_W
            End Get
        End Property

        Public ReadOnly Property Nombre() As AggregateParameter 
            Get
                If _Nombre_W Is Nothing Then
                    _Nombre_W = TearOff.Nombre
                End If
                Return _Nombre_W
            End Get
        End Property

        Private _Codigo_W As AggregateParameter = Nothing
        Private _Nombre_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cached aggregate parameters and the query's aggregate list together, so the
        ''' next property read adds a new aggregate.
        ''' </summary>
        Public Sub AggregateClauseReset()

        	_Codigo_W = Nothing
        	_Nombre_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub

        Private _entity As BusinessEntity

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Each read creates and registers a new AggregateParameter. Unlike the where tear-off, no
        ''' operand is passed.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

            Public ReadOnly Property Codigo() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Codigo, Parameters.Codigo)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Nombre() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nombre, Parameters.Nombre)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Private _clause as AggregateClause
        End Class
#End Region	
    End Class	
#End Region	

    Public Overrides Sub AddNew()
        MyBase.AddNew()
        
    End Sub
	
    ''' <summary>
    ''' Dropping both clause objects means the next Where or Aggregate access builds a new clause
    ''' with empty caches, instead of reusing parameter objects cached before the flush.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing
        MyBase.FlushData()
    End Sub
    
    
        ''' <summary>
        ''' Passes Nothing as the parameter list because the load-all procedure takes no arguments.
        ''' The Boolean returned is whatever LoadFromSql returns.
        ''' </summary>
        Public Function LoadAll() As Boolean
    
        	Dim parameters As ListDictionary = nothing
        	
    
            Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TiposCausasLoadAll]", parameters, CommandType.StoredProcedure)
    
        End Function

        Public Overridable Function LoadByPrimaryKey(ByVal Codigo As String) As Boolean

            Dim parameters As ListDictionary = New ListDictionary()
            parameters.Add(_TiposCausas.Parameters.Codigo,Codigo)

            Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TiposCausasLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

        End Function

        Public Overridable Property Codigo() As String
            Get
                Return MyBase.GetString(ColumnNames.Codigo)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Codigo, Value)
            End Set
        End Property

        Public Overridable Property Nombre() As String
            Get
                Return MyBase.GetString(ColumnNames.Nombre)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Nombre, Value)
            End Set
        End Property

        ''' <summary>
        ''' Null and empty string become the same value here. The getter returns String.Empty for a
        ''' null column, and the setter stores null when given String.Empty. A column cleared
        ''' through s_Codigo therefore reads back as "" and is stored as DBNull.
        ''' </summary>
        Public Overridable Property s_Codigo() As String
            Get
                If Me.IsColumnNull(ColumnNames.Codigo) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Codigo)
                End If
            End Get
            Set(ByVal Value As String)
				If String.Empty = value then
                	Me.SetColumnNull(ColumnNames.Codigo)
				Else				
                	' SetStringAsString converts the text, and the result is assigned through the
                	' typed Codigo property, which writes the column.
                	Me.Codigo = MyBase.SetStringAsString(ColumnNames.Codigo, Value)
				End if
            End Set
        End Property

        ''' <summary>
        ''' Same null and empty-string mapping as s_Codigo, applied to the Nombre column.
        ''' </summary>
        Public Overridable Property s_Nombre() As String
            Get
                If Me.IsColumnNull(ColumnNames.Nombre) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Nombre)
                End If
            End Get
            Set(ByVal Value As String)
				If String.Empty = value then
                	Me.SetColumnNull(ColumnNames.Nombre)
				Else				
                	Me.Nombre = MyBase.SetStringAsString(ColumnNames.Nombre, Value)
				End if
            End Set
        End Property


#Region "Where Clause"
        Private _whereClause As WhereClause = nothing

        ''' <summary>
        ''' Created lazily and kept until FlushData, so conditions added over several accesses build
        ''' up on one clause.
        ''' </summary>
        Public ReadOnly Property Where() As WhereClause
            Get
				If _whereClause Is Nothing Then
					_whereClause = new WhereClause(Me)
				End If
        
                Return _whereClause
                
            End Get			
        End Property

#End Region	

#Region "Aggregate Clause"
        Private _aggregateClause As AggregateClause = nothing

        Public ReadOnly Property Aggregate() As AggregateClause
            Get
				If _aggregateClause Is Nothing Then
					_aggregateClause = new AggregateClause(Me)
				End If
        
                Return _aggregateClause
                
            End Get			
        End Property

#End Region	

#Region "SqlClientEntity Overrides"

        ''' <summary>
        ''' Insert and update share CreateParameters. Each parameter takes its value from the named
        ''' column's Current row version, so one command can serve every row being saved.
        ''' </summary>
        Protected Overrides Function GetInsertCommand() As IDbCommand

            Dim cmd As SqlCommand = new SqlCommand
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TiposCausasInsert]" 
    
            CreateParameters(cmd)
                
            Return cmd

        End Function

        Protected Overrides Function GetUpdateCommand() As IDbCommand

            Dim cmd As SqlCommand = new SqlCommand
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TiposCausasUpdate]" 
                
            CreateParameters(cmd)

            Return cmd

        End Function	
    
        Protected Overrides Function GetDeleteCommand() As IDbCommand

            Dim cmd As SqlCommand = new SqlCommand
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TiposCausasDelete]" 
            
            Dim p As SqlParameter

            p = cmd.Parameters.Add(Parameters.Codigo)
            p.SourceColumn = ColumnNames.Codigo
            p.SourceVersion = DataRowVersion.Current

            Return cmd

        End Function	
	
        ''' <summary>
        ''' Both columns are bound with DataRowVersion.Current. An update therefore sends the row's
        ''' current Codigo as the key value, not its original one.
        ''' </summary>
        Private Sub CreateParameters(ByVal cmd As SqlCommand)

            Dim p As SqlParameter

            p = cmd.Parameters.Add(Parameters.Codigo)
            p.SourceColumn = ColumnNames.Codigo
            p.SourceVersion = DataRowVersion.Current

            p = cmd.Parameters.Add(Parameters.Nombre)
            p.SourceColumn = ColumnNames.Nombre
            p.SourceVersion = DataRowVersion.Current


        End Sub	
	
#End Region	

	
#Region "Parameters"
    ''' <summary>
    ''' Each property returns a new instance rather than a shared one, because an SqlParameter can
    ''' belong to only one SqlParameterCollection at a time.
    ''' </summary>
    Protected class Parameters 
        
        Public Shared ReadOnly Property Codigo As SqlParameter
            Get
                ' The size of 4 matches the VarChar width used for the Codigo key.
                Return New SqlParameter("@Codigo", SqlDbType.VarChar, 4)
            End Get 
        End Property	
        
        Public Shared ReadOnly Property Nombre As SqlParameter
            Get
                ' Nombre is declared VarChar with size 4000.
                Return New SqlParameter("@Nombre", SqlDbType.VarChar, 4000)
            End Get 
        End Property	
        
    End Class	
#End Region	

#Region "ColumnNames"
    ''' <summary>
    ''' Holds column-name constants used for parameter binding, plus a lookup from column name to
    ''' property name.
    ''' </summary>
    Public class ColumnNames
        
        Public Const Codigo As String = "Codigo"
        Public Const Nombre As String = "Nombre"

        Shared Private ht As Hashtable = Nothing

        ''' <summary>
        ''' The table is built on the first call and reused afterwards. An unknown column name finds
        ''' no entry, and CStr of Nothing returns Nothing instead of throwing.
        ''' </summary>
        Public Shared Function ToPropertyName(ByVal columnName As String) As String

            if ht is nothing then

                ht = new Hashtable
                
				ht(Codigo) = _TiposCausas.PropertyNames.Codigo
				ht(Nombre) = _TiposCausas.PropertyNames.Nombre

            End if
            
            Return CStr(ht(columnName))

        End Function
                
    End Class	
#End Region	
	
#Region "PropertyNames"
    ''' <summary>
    ''' Performs the reverse lookup, from property name to column name. Both names are currently
    ''' identical strings, but callers should still go through the map.
    ''' </summary>
    Public class PropertyNames
        
        Public Const Codigo As String = "Codigo"
        Public Const Nombre As String = "Nombre"

        Shared Private ht As Hashtable = Nothing

        ''' <summary>
        ''' Lazily builds its own Hashtable, separate from the one in ColumnNames. An unrecognised
        ''' property name returns Nothing.
        ''' </summary>
        Public Shared Function ToColumnName(ByVal propertyName As String) As String

            if ht is nothing then

                ht = new Hashtable
                                
                ht(Codigo) = _TiposCausas.ColumnNames.Codigo
                ht(Nombre) = _TiposCausas.ColumnNames.Nombre

            End if
            
            Return CStr(ht(propertyName))

        End Function


    End Class	
#End Region	
	
#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ string-form properties, for code that refers to them by name.
    ''' </summary>
    Public class StringPropertyNames
        
        Public Const Codigo As String = "s_Codigo"
        Public Const Nombre As String = "s_Nombre"

    End Class	
#End Region		
	
End Class
