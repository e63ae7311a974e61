' Maps rows of the TBLLINEAS table, with a CODIGO key and a NOMBRE text column, onto a dOOdads
' SqlClientEntity that a derived class must inherit. Loads run stored procedures whose names are
' built from the SchemaStoredProcedure prefix. Inserts, updates and deletes hand the base class
' stored-procedure commands whose parameters are bound to row columns through SourceColumn.
' Filters and aggregates are built through the lazily created Where and Aggregate objects, whose
' per-column properties register parameters on the entity's Query. FlushData drops both objects,
' so the next access starts with empty caches.
Imports MyGeneration.dOOdads
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized
''' <summary>
''' Declared MustInherit, so callers work through a derived class; every column read or write below
''' goes through SqlClientEntity members, addressed by the column-name constants in ColumnNames.
''' </summary>
Public MustInherit Class _TBLLINEAS
    Inherits SqlClientEntity

    Public Sub New()
        ' QuerySource and MappingName both receive the table name here, so they are set before any
        ' load, query or save can run.
        Me.QuerySource = "TBLLINEAS"
        Me.MappingName = "TBLLINEAS"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Keeps at most one cached WhereParameter per column for the owning entity; the parameters
    ''' themselves live on the entity's Query, which this class reaches through _entity.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Unlike the cached properties of WhereClause, each getter here builds and registers a
        ''' brand-new WhereParameter on every read, so reading CODIGO twice adds two conditions on
        ''' CODIGO, such as a lower and an upper bound.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
	
            Public ReadOnly Property CODIGO() As WhereParameter
                Get
                    ' Pairs the column name with a fresh SqlParameter (@CODIGO, VarChar 20) that
                    ' gives the condition its SQL type and size.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO)
                    ' Registration happens inside the getter, so merely reading this property
                    ' changes the query even if the returned object is never used.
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


            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read goes through TearOff and caches the result; later reads return that same
        ''' object without registering another, so setting its value twice edits one condition
        ''' instead of adding two.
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
        ''' Both steps are needed: clearing only the fields would leave the old conditions on the
        ''' Query, while flushing only the Query would let the cached properties keep returning
        ''' parameters it no longer holds.
        ''' </summary>
        Public Sub WhereClauseReset()

        _CODIGO_W = Nothing
        _NOMBRE_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        Private _entity As BusinessEntity
	
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        Private _tearOff As TearOffWhereParameter
        ''' <summary>
        ''' Created once per WhereClause and then reused; the clause passes itself so the tear-off
        ''' can reach the same entity's Query.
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
    ''' Created on first access and kept until FlushData sets the field back to Nothing.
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
    ''' Mirrors WhereClause, except that its parameters go to the Query's aggregate list through
    ''' AddAggregateParameter instead of the where list.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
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


            Private _clause as AggregateClause
        End Class
#End Region	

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
        ''' Same two-step reset as WhereClauseReset, applied to the cached aggregate parameters and
        ''' the Query's aggregate list.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _CODIGO_W = Nothing
        _NOMBRE_W = Nothing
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
    ''' Setting both clause fields to Nothing before the base call means the next Where or Aggregate
    ''' access builds new objects with empty parameter caches.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData
    End Sub

    Public Function LoadAll() As Boolean

        Dim params As ListDictionary = Nothing
        
        ' A Nothing parameter list means the procedure is called without arguments; with a prefix
        ' of "dbo." the text passed is "[dbo.proc_TBLLINEASLoadAll]".
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLLINEASLoadAll]", params)

    End Function


    Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

        Dim params As ListDictionary = New ListDictionary()
        ' The dictionary key is a new SqlParameter carrying name, type and size; the value is the
        ' key text to look up.
        params.Add(_TBLLINEAS.Parameters.CODIGO, CODIGO)

		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLLINEASLoadByPrimaryKey]", params)

    End Function

#Region "Parameters"
    ''' <summary>
    ''' Each shared property returns a new SqlParameter on every read, so each command or query gets
    ''' its own instance; ADO.NET does not let one SqlParameter sit in two parameter collections at
    ''' once.
    ''' </summary>
    Protected class Parameters 
		
        Public Shared ReadOnly Property CODIGO As SqlParameter
            Get
                Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property NOMBRE As SqlParameter
            Get
                Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 50)
            End Get
        End Property

    End Class
#End Region	

#Region "ColumnNames"
    Public class ColumnNames
        
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"

        ''' <summary>
        ''' The hashtable is filled on the first call and reused afterwards; column and property
        ''' names are identical in this table, so a known name comes back unchanged and an unknown
        ''' one yields Nothing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
				
                ht(CODIGO) = _TBLLINEAS.PropertyNames.CODIGO
                ht(NOMBRE) = _TBLLINEAS.PropertyNames.NOMBRE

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

        ''' <summary>
        ''' Reverse of ToPropertyName, with its own lazily filled hashtable; an unknown property
        ''' name also yields Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
				
                ht(CODIGO) = _TBLLINEAS.ColumnNames.CODIGO
                ht(NOMBRE) = _TBLLINEAS.ColumnNames.NOMBRE

            End If
            Return CType(ht(propertyName),String)

        End Function

        Shared Private ht As Hashtable = Nothing		
    End Class
#End Region	
	
#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the string-typed s_ properties, for code that refers to them by name.
    ''' </summary>
    Public class StringPropertyNames
        
        Public Const CODIGO As String = "s_CODIGO"
        Public Const NOMBRE As String = "s_NOMBRE"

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


    ''' <summary>
    ''' Maps between database null and String.Empty: a null column reads as "" and writing "" stores
    ''' null, so through this property an empty string and a null are indistinguishable; in VB,
    ''' Nothing compares equal to String.Empty, so assigning Nothing also stores null.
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
                ' The converted value is written through Me.CODIGO rather than directly, so any
                ' override of CODIGO in a derived class also sees the write.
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


#End Region  

    ''' <summary>
    ''' Insert and update differ only in procedure name; both send every column through
    ''' CreateParameters.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLLINEASInsert]"

        Me.CreateParameters(cmd)

        Return cmd

    End Function


    Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLLINEASUpdate]"

        Me.CreateParameters(cmd)

        Return cmd

    End Function

    ''' <summary>
    ''' Only the key is sent, so the delete procedure identifies the row by CODIGO alone.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLLINEASDelete]"

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current

        Return cmd

    End Function

    ''' <summary>
    ''' SourceColumn and SourceVersion tell an ADO.NET data adapter which column, and which version
    ''' of the row, fills each parameter; parameter and column names must stay in step with the
    ''' stored procedures.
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
