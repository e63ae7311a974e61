' Maps the TBLPUCSUBCUENTAS table, a CODIGO key and a NOMBRE text column, onto a dOOdads
' SqlClientEntity, so rows load through stored procedures and are saved through Insert, Update and
' Delete commands built here. Filters and aggregates are built by reading a column property on
' Where or Aggregate. That read creates a parameter and registers it on the entity's Query as a
' side effect. ColumnNames, PropertyNames and StringPropertyNames keep the three spellings of each
' column in step. The s_ properties expose each column as text, with an empty string standing for
' database null. FlushData drops the cached clause objects, so the next query starts from new
' ones.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Columns of TBLPUCCUENTAS; CODIGO is Char(6), the next PUC level after TBLPUCCLASES 1, TBLPUCGRUPOS 2, TBLPUCCUENTAS 4.
''' </summary>
Public MustInherit Class _TBLPUCSUBCUENTAS
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Hands out one cached WhereParameter per column. The first read of a column property creates
    ''' the parameter and adds it to the owning entity's Query. Later reads reuse that same object
    ''' and do not add it again.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Created once per clause and kept. Unlike the cached column properties below, each read
        ''' of a column on this object makes and registers a new WhereParameter. That is how two
        ''' separate conditions can be placed on the same column.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
		
            Public ReadOnly Property CODIGO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NOMBRE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            Private _clause as WhereClause
        End Class

        ''' <summary>
        ''' The first read goes through TearOff and keeps the result. A second read of Where.CODIGO
        ''' returns that same object, so configuring it again changes the existing condition rather
        ''' than adding another.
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

        Private _CODIGO_W As WhereParameter = Nothing
        Private _NOMBRE_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears both cached parameters and then flushes the where list of the entity's Query.
        ''' After this, the next read of CODIGO or NOMBRE builds and registers a new parameter
        ''' instead of returning the old object.
        ''' </summary>
        Public Sub WhereClauseReset()

            _CODIGO_W = Nothing
            _NOMBRE_W = Nothing
                Me._entity.Query.FlushWhereParameters()

        End Sub
	
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
    End Class


    ''' <summary>
    ''' Created on first use. FlushData sets the backing field back to Nothing, so the clause, its
    ''' cache and its tear-off object are all rebuilt on the next access.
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
    ''' Mirrors WhereClause for aggregates. It uses the same first-read caching and per-read
    ''' registration, but its parameters go through AddAggregateParameter and carry no comparison
    ''' operand.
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

        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
		
            ''' <summary>
            ''' Builds a fresh AggregateParameter on each read and registers it on the Query at
            ''' once. The local is named where, but it holds an aggregate.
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


            Private _clause as AggregateClause
        End Class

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

        Private _CODIGO_W As AggregateParameter = Nothing
        Private _NOMBRE_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Nulls both cached aggregate parameters and empties the Query's aggregate list, so the
        ''' next Aggregate.CODIGO read registers a new one.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _CODIGO_W = Nothing
        _NOMBRE_W = Nothing
                Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
    End Class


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
    ''' The query source and the mapping name are both set to the same table name, before any load
    ''' or save can use them.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "TBLPUCSUBCUENTAS"
        Me.MappingName = "TBLPUCSUBCUENTAS"

    End Sub

    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub
	
    ''' <summary>
    ''' Only the local clause objects are dropped here, before the base class clears its data. A
    ''' clause object that a caller still holds keeps pointing at this entity.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
		
    ''' <summary>
    ''' Passes Nothing as the parameter list because the LoadAll procedure is called without
    ''' arguments. The Boolean comes straight from LoadFromSql.
    ''' </summary>
    Public Function LoadAll() As Boolean
    	
        Dim parameters As ListDictionary = Nothing
        
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLPUCSUBCUENTASLoadAll]", parameters, CommandType.StoredProcedure)
        
    End Function

    ''' <summary>
    ''' Returns the result of LoadFromSql for the row whose CODIGO matches. The key travels as a
    ''' fixed CHAR(6).
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

        ' The key is the only entry, keyed by a new @CODIGO SqlParameter. An empty or Nothing
        ' CODIGO is passed through unchanged.
        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_TBLPUCSUBCUENTAS.Parameters.CODIGO, CODIGO)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLPUCSUBCUENTASLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)


    End Function

#Region "Parameters"
    ''' <summary>
    ''' Each property builds a new SqlParameter on every read, so one instance never ends up in the
    ''' parameter collections of two commands, which SqlClient does not allow.
    ''' </summary>
    Protected class Parameters 
        Public Shared ReadOnly Property CODIGO As SqlParameter
            Get
                Return New SqlParameter("@CODIGO", SqlDbType.Char, 6)
            End Get
        End Property
        
        Public Shared ReadOnly Property NOMBRE As SqlParameter
            Get
                ' NOMBRE is sent as Char with size 4000. That size caps how much of a longer
                ' string reaches the procedure.
                Return New SqlParameter("@NOMBRE", SqlDbType.Char, 4000)
            End Get
        End Property
	
    End Class
#End Region	

#Region "ColumnNames"
    Public class ColumnNames
        
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"

        ''' <summary>
        ''' Maps a column name to its property name through a shared Hashtable built on the first
        ''' call. The lookup is case-sensitive, so ToPropertyName("codigo") returns Nothing. Any
        ''' name missing from the table also returns Nothing rather than throwing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
				
                ht(CODIGO) = _TBLPUCSUBCUENTAS.PropertyNames.CODIGO
                ht(NOMBRE) = _TBLPUCSUBCUENTAS.PropertyNames.NOMBRE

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

        ''' <summary>
        ''' Inverse of ColumnNames.ToPropertyName, with its own lazily built table. For this table
        ''' both spellings are identical, so ToColumnName("NOMBRE") returns "NOMBRE".
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then
                ht = new Hashtable
				
                ht(CODIGO) = _TBLPUCSUBCUENTAS.ColumnNames.CODIGO
                ht(NOMBRE) = _TBLPUCSUBCUENTAS.ColumnNames.NOMBRE
				
            End If
			
            Return CType(ht(propertyName), String)

        End Function

        Shared Private ht As Hashtable = Nothing		
    End Class
#End Region	

#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ text properties, each one the property name with an s_ prefix.
    ''' </summary>
    Public class StringPropertyNames
        
        Public Const CODIGO As String = "s_CODIGO"
        Public Const NOMBRE As String = "s_NOMBRE"
	
    End Class
#End Region		

#Region "Properties" 

    ''' <summary>
    ''' Typed access goes through the base GetString and SetString on the column named in
    ''' ColumnNames.
    ''' </summary>
    Public Overridable Property CODIGO As String
    Get
            Return MyBase.GetString(ColumnNames.CODIGO)
    End Get
    Set(Value As String)
            MyBase.SetString(ColumnNames.CODIGO, Value)
    End Set
    End Property
    
    Public Overridable Property NOMBRE As String
    Get
            Return MyBase.GetString(ColumnNames.NOMBRE)
    End Get
    Set(Value As String)
            MyBase.SetString(ColumnNames.NOMBRE, Value)
    End Set
    End Property
    

#End Region  

#Region "String Properties" 

    ''' <summary>
    ''' A null column reads back as an empty string. On write, an empty string sets the column to
    ''' null, and so does Nothing, because VB's = treats Nothing and "" as equal. Any other value is
    ''' converted by the base helper and stored through the typed CODIGO property.
    ''' </summary>
    Public Overridable Property s_CODIGO As String
    Get
            If Me.IsColumnNull(ColumnNames.CODIGO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CODIGO)
            End If
        End Get
        Set(Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.CODIGO)
            Else
                Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, Value)
            End If
    End Set
    End Property

    ''' <summary>
    ''' Same null rule as s_CODIGO. A single space is not empty, so it is stored as text rather than
    ''' as null.
    ''' </summary>
    Public Overridable Property s_NOMBRE As String
    Get
            If Me.IsColumnNull(ColumnNames.NOMBRE) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.NOMBRE)
            End If
        End Get
        Set(Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.NOMBRE)
            Else
                Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
            End If
    End Set
    End Property


#End Region  	

    ''' <summary>
    ''' Insert and update share CreateParameters. CODIGO goes in as an ordinary input, so the caller
    ''' must set it before saving.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd as SqlCommand = new SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPUCSUBCUENTASInsert]" 
    
        CreateParameters(cmd)

        Return cmd
   
    End Function
	
    ''' <summary>
    ''' Every column is sent from the row's Current version, CODIGO included. If CODIGO was changed
    ''' after loading, the procedure receives the new value.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd as SqlCommand = new SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPUCSUBCUENTASUpdate]" 
        
        CreateParameters(cmd) 

        Return cmd

    End Function	
	
    ''' <summary>
    ''' Only the key is passed to the delete procedure, bound to the CODIGO column.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd as SqlCommand = new SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPUCSUBCUENTASDelete]" 
        
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current


        Return cmd
   
    End Function	
	
    ''' <summary>
    ''' Binds each parameter to its column through SourceColumn, so the data adapter fills in the
    ''' value for each row. Parameters are added in the order written here.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NOMBRE)
        p.SourceColumn = ColumnNames.NOMBRE
        p.SourceVersion = DataRowVersion.Current


    End Sub	

End Class
