' Maps the TBLAJUSTE table onto a dOOdads SqlClientEntity, adding stored-procedure loading, typed
' and string accessors for its four columns, and the insert, update and delete commands that the
' base class asks for through its overrides. WhereClause and AggregateClause build dynamic queries
' by registering WhereParameter or AggregateParameter objects on the entity's Query. The Where and
' Aggregate properties create them lazily, and FlushData discards them. Parameters builds
' SqlParameter objects with each column's SQL type and size, and ColumnNames and PropertyNames
' translate between column and property names through lazily filled shared hashtables. Every
' stored procedure name is SchemaStoredProcedure plus a fixed proc_TBLAJUSTE suffix, wrapped in
' square brackets.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers instantiate a concrete subclass; the Overridable members below
''' are the points where such a subclass can change behaviour.
''' </summary>
Public MustInherit Class _TBLAJUSTE
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters for a dynamic query against the owning entity; each filter lives in
    ''' the entity's Query, and this object only keeps handles to them.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created once per WhereClause and then reused; unlike the cached properties below, every
        ''' property read on the returned object adds another parameter to the query.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffWhereParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

#Region "TearOff's"
        Public class TearOffWhereParameter

                Public Sub New(ByVal clause As WhereClause)
                    Me._clause = clause
                End Sub

                ''' <summary>
                ''' Each read constructs a new WhereParameter with the Equal operand and registers
                ''' it on the Query, so reading this twice adds two REFERENCIA conditions.
                ''' </summary>
                Public ReadOnly Property REFERENCIA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
                End Property

                Public ReadOnly Property CANTIDAD() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
                End Property

                Public ReadOnly Property BODEGA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
                End Property

                Public ReadOnly Property MES() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.MES, Parameters.MES, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
                End Property


            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' Caches the parameter obtained through TearOff, so repeated reads return the same object
        ''' and add the filter to the Query only once until WhereClauseReset clears the cache.
        ''' </summary>
        Public ReadOnly Property REFERENCIA() As WhereParameter 
            Get
                If _REFERENCIA_W Is Nothing Then
                    _REFERENCIA_W = TearOff.REFERENCIA
                End If
                Return _REFERENCIA_W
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

        Public ReadOnly Property BODEGA() As WhereParameter 
            Get
                If _BODEGA_W Is Nothing Then
                    _BODEGA_W = TearOff.BODEGA
                End If
                Return _BODEGA_W
            End Get
        End Property

        Public ReadOnly Property MES() As WhereParameter 
            Get
                If _MES_W Is Nothing Then
                    _MES_W = TearOff.MES
                End If
                Return _MES_W
            End Get
        End Property

        Private _REFERENCIA_W As WhereParameter = Nothing
        Private _CANTIDAD_W As WhereParameter = Nothing
        Private _BODEGA_W As WhereParameter = Nothing
        Private _MES_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clearing the cached fields and flushing the Query must happen together; if only the
        ''' Query were flushed, the properties would keep returning parameters that are no longer
        ''' part of any query.
        ''' </summary>
        Public Sub WhereClauseReset()

        _REFERENCIA_W = Nothing
        _CANTIDAD_W = Nothing
        _BODEGA_W = Nothing
        _MES_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
    
        ''' <summary>
        ''' The entity whose Query receives every parameter created here; it is fixed by the
        ''' constructor.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
    End Class	
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Works like WhereClause but registers AggregateParameter objects on the entity's Query for
    ''' aggregate queries over the same four columns.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        Public ReadOnly Property TearOff() As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffAggregateParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

#Region "AggregateParameter TearOff's"
        Public class TearOffAggregateParameter

                Public Sub New(ByVal clause As AggregateClause)
                    Me._clause = clause
                End Sub

                ''' <summary>
                ''' Each read builds and registers a fresh AggregateParameter for the column, with
                ''' no operand; a second read adds a second aggregate entry.
                ''' </summary>
                Public ReadOnly Property REFERENCIA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
                End Property

                Public ReadOnly Property CANTIDAD() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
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

                Public ReadOnly Property MES() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MES, Parameters.MES)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
                End Property


            Private _clause as AggregateClause
        End Class
#End Region	
        
        ''' <summary>
        ''' Cached like the WhereClause properties, so at most one REFERENCIA aggregate is added
        ''' through this path until AggregateClauseReset runs.
        ''' </summary>
        Public ReadOnly Property REFERENCIA() As AggregateParameter
            Get
                If _REFERENCIA_W Is Nothing Then
                    _REFERENCIA_W = TearOff.REFERENCIA
                End If
                Return _REFERENCIA_W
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

        Public ReadOnly Property BODEGA() As AggregateParameter
            Get
                If _BODEGA_W Is Nothing Then
                    _BODEGA_W = TearOff.BODEGA
                End If
                Return _BODEGA_W
            End Get
        End Property

        Public ReadOnly Property MES() As AggregateParameter
            Get
                If _MES_W Is Nothing Then
                    _MES_W = TearOff.MES
                End If
                Return _MES_W
            End Get
        End Property

        Private _REFERENCIA_W As AggregateParameter = Nothing
        Private _CANTIDAD_W As AggregateParameter = Nothing
        Private _BODEGA_W As AggregateParameter = Nothing
        Private _MES_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Resets the cache and the Query's aggregate list together, for the same reason as
        ''' WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _REFERENCIA_W = Nothing
        _CANTIDAD_W = Nothing
        _BODEGA_W = Nothing
        _MES_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub

        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
    End Class	
#End Region	

#Region "Where Clause"
        ''' <summary>
        ''' Created on first use and bound to this entity; FlushData sets the backing field to
        ''' Nothing, so the next read after a flush yields a clause with empty caches.
        ''' </summary>
        Public ReadOnly Property Where() As WhereClause
            Get
                If _whereClause Is Nothing Then
                    _whereClause = New WhereClause(Me)
                End If
                Return _whereClause
            End Get
        End Property
        
        private _whereClause as WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
        ''' <summary>
        ''' Lazily created in the same way as Where and also discarded by FlushData.
        ''' </summary>
        Public ReadOnly Property Aggregate() As AggregateClause
            Get
                If _aggregateClause Is Nothing Then
                    _aggregateClause = New AggregateClause(Me)
                End If
                Return _aggregateClause
            End Get
        End Property
        
        Private _aggregateClause as AggregateClause = Nothing
#End Region	

#Region "Constructor"
    ''' <summary>
    ''' Points both the query source and the mapping name at the TBLAJUSTE table, so generated
    ''' queries and the DataTable mapping use that name.
    ''' </summary>
    Public Sub New() 
        MyBase.New() 
        Me.QuerySource = "TBLAJUSTE"
        Me.MappingName = "TBLAJUSTE"
        End Sub
#End Region	

#Region "Helper Methods"
    ''' <summary>
    ''' Only delegates to the base AddNew; it exists as an overridable hook.
    ''' </summary>
    Public Overloads Overrides Sub AddNew()
        MyBase.AddNew()
            End Sub

    ''' <summary>
    ''' The clause objects are dropped before the base flush, so cached where or aggregate
    ''' parameters do not survive into the next use of the entity.
    ''' </summary>
    Public Overloads Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing
        MyBase.FlushData()
    End Sub
#End Region	
    
#Region "LoadAll"
    ''' <summary>
    ''' Passes a Nothing parameter list, since the LoadAll procedure takes no arguments; the Boolean
    ''' result comes straight from LoadFromSql.
    ''' </summary>
    Public Function LoadAll() As Boolean
        Dim parameters As ListDictionary = Nothing
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLAJUSTELoadAll]", parameters, CommandType.StoredProcedure)
    End Function
#End Region


#Region "LoadByPrimaryKey"
    ''' <summary>
    ''' The key is composite: REFERENCIA, BODEGA and MES, while CANTIDAD is the only non-key column.
    ''' If SchemaStoredProcedure were "dbo.", the command text would be
    ''' "[dbo.proc_TBLAJUSTELoadByPrimaryKey]".
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey( ByVal REFERENCIA As String, ByVal BODEGA As String, ByVal MES As String) As Boolean
        Dim parameters As ListDictionary = New ListDictionary
        parameters.Add(_TBLAJUSTE.Parameters.REFERENCIA,REFERENCIA)
        parameters.Add(_TBLAJUSTE.Parameters.BODEGA,BODEGA)
        parameters.Add(_TBLAJUSTE.Parameters.MES,MES)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLAJUSTELoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
    End Function
#End Region
	
#Region "Properties"

        ''' <summary>
        ''' Typed accessors read and write the current row through the base class helpers, keyed by
        ''' the column name.
        ''' </summary>
        Public Overridable property REFERENCIA As String 
            Get
                Return MyBase.GetString("REFERENCIA")
            End Get
            Set(ByVal Value As String)
                MyBase.SetString("REFERENCIA", Value)
            End Set
        End Property

        ''' <summary>
        ''' The only numeric column, stored and returned as Decimal, which matches the
        ''' SqlDbType.Decimal parameter below.
        ''' </summary>
        Public Overridable property CANTIDAD As Decimal 
            Get
                Return MyBase.GetDecimal("CANTIDAD")
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal("CANTIDAD", Value)
            End Set
        End Property

        Public Overridable property BODEGA As String 
            Get
                Return MyBase.GetString("BODEGA")
            End Get
            Set(ByVal Value As String)
                MyBase.SetString("BODEGA", Value)
            End Set
        End Property

        Public Overridable property MES As String 
            Get
                Return MyBase.GetString("MES")
            End Get
            Set(ByVal Value As String)
                MyBase.SetString("MES", Value)
            End Set
        End Property


#End Region  

#Region "String Properties"

        ''' <summary>
        ''' String views of the columns map a database null to String.Empty on read and String.Empty
        ''' back to null on write, so an empty string can never be stored as a real value here.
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
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.REFERENCIA)
                Else 
                    ' SetStringAsString returns the converted value, which is then assigned
                    ' through the typed property so that any subclass override of REFERENCIA still
                    ' runs.
                    Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, value)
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
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.CANTIDAD)
                Else 
                    ' SetDecimalAsString turns text into a Decimal before it is assigned through
                    ' CANTIDAD; for example "12.5" becomes 12.5D, while "" takes the null branch
                    ' above instead.
                    Me.CANTIDAD = MyBase.SetDecimalAsString(ColumnNames.CANTIDAD, value)
                End If
            End Set
        End Property

        Public Overridable Property s_BODEGA As String
            Get
                If Me.IsColumnNull(ColumnNames.BODEGA) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.BODEGA)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.BODEGA)
                Else 
                    Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, value)
                End If
            End Set
        End Property

        Public Overridable Property s_MES As String
            Get
                If Me.IsColumnNull(ColumnNames.MES) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.MES)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.MES)
                Else 
                    Me.MES = MyBase.SetStringAsString(ColumnNames.MES, value)
                End If
            End Set
        End Property


#End Region  	

    ''' <summary>
    ''' The insert procedure receives all four columns, in the order set by CreateParameters.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
        Dim cmd as SqlCommand = new SqlCommand
            cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLAJUSTEInsert]"
        	

        CreateParameters(cmd)

        Return cmd
    End Function
	
    ''' <summary>
    ''' The update procedure receives the same four columns as insert, key columns included, because
    ''' it shares CreateParameters.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        Dim cmd as SqlCommand = new SqlCommand
            cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLAJUSTEUpdate]"
        	
        CreateParameters(cmd) 


        Return cmd
    End Function
	
    ''' <summary>
    ''' The delete procedure receives only the three key columns; CANTIDAD is not sent.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand
        Dim cmd as SqlCommand = new SqlCommand
            cmd.CommandType = CommandType.StoredProcedure

            cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLAJUSTEDelete]"

        Dim p As SqlParameter
        ' SourceColumn binds each parameter to a DataRow column, so the adapter fills the value
        ' per row, and SourceVersion selects the Current row version.
        p = cmd.Parameters.Add(Parameters.REFERENCIA)
        p.SourceColumn = ColumnNames.REFERENCIA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.BODEGA)
        p.SourceColumn = ColumnNames.BODEGA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.MES)
        p.SourceColumn = ColumnNames.MES
        p.SourceVersion = DataRowVersion.Current


        Return cmd
    End Function
		
    ''' <summary>
    ''' Shared by the insert and update commands. Each parameter comes from a fresh Parameters
    ''' instance and is then bound to its column and to the Current row version.
    ''' </summary>
    Private Sub CreateParameters(cmd as SqlCommand)
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.REFERENCIA)
        p.SourceColumn = ColumnNames.REFERENCIA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CANTIDAD)
        p.SourceColumn = ColumnNames.CANTIDAD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.BODEGA)
        p.SourceColumn = ColumnNames.BODEGA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.MES)
        p.SourceColumn = ColumnNames.MES
        p.SourceVersion = DataRowVersion.Current

    End Sub		

#Region "Parameters"
    ''' <summary>
    ''' Each property returns a new SqlParameter on every read, because a SqlParameter can belong to
    ''' only one parameter collection, and the insert, update and delete commands each need their
    ''' own.
    ''' </summary>
    Protected class Parameters 
		
        Public Shared ReadOnly Property REFERENCIA As SqlParameter
            Get
                ' VarChar of length 20; BODEGA and MES below use lengths 3 and 6.
                Return New SqlParameter("@REFERENCIA", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property CANTIDAD As SqlParameter
            Get
                ' A size of 0 is given for the Decimal; precision and scale are not set here.
                Return New SqlParameter("@CANTIDAD", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property BODEGA As SqlParameter
            Get
                Return New SqlParameter("@BODEGA", SqlDbType.VarChar, 3)
            End Get
        End Property

        Public Shared ReadOnly Property MES As SqlParameter
            Get
                Return New SqlParameter("@MES", SqlDbType.VarChar, 6)
            End Get
        End Property


    End Class	
#End Region	

#Region "ColumnNames"
    ''' <summary>
    ''' Database column names as constants, used for row access, parameter binding and query
    ''' parameters.
    ''' </summary>
    Public class ColumnNames
		
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const BODEGA As String = "BODEGA"
        Public Const MES As String = "MES"

        ''' <summary>
        ''' The hashtable is filled on the first call and shared afterwards. A name that is not one
        ''' of the four columns yields Nothing, because the Hashtable indexer returns Nothing for a
        ''' missing key.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
				
                ht(REFERENCIA) = _TBLAJUSTE.PropertyNames.REFERENCIA
                ht(CANTIDAD) = _TBLAJUSTE.PropertyNames.CANTIDAD
                ht(BODEGA) = _TBLAJUSTE.PropertyNames.BODEGA
                ht(MES) = _TBLAJUSTE.PropertyNames.MES

            End If
            
            Return CType(ht(columnName), String)

        End Function
        
        Shared Private ht As Hashtable = Nothing		
    End Class		
#End Region	
	
#Region "PropertyNames"
    Public class PropertyNames
		
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const BODEGA As String = "BODEGA"
        Public Const MES As String = "MES"

        ''' <summary>
        ''' The reverse of ColumnNames.ToPropertyName, with the same lazy fill and the same Nothing
        ''' result for unknown names; here each property name equals its column name.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
				
                ht(REFERENCIA) = _TBLAJUSTE.ColumnNames.REFERENCIA
                ht(CANTIDAD) = _TBLAJUSTE.ColumnNames.CANTIDAD
                ht(BODEGA) = _TBLAJUSTE.ColumnNames.BODEGA
                ht(MES) = _TBLAJUSTE.ColumnNames.MES

            End If
            
            Return CType(ht(propertyName), String)

        End Function
        
        Shared Private ht As Hashtable = Nothing
		
    End Class	
#End Region	

#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ string properties, kept as constants with no lookup table.
    ''' </summary>
    Public class StringPropertyNames
		
        Public Const REFERENCIA As String = "s_REFERENCIA"
        Public Const CANTIDAD As String = "s_CANTIDAD"
        Public Const BODEGA As String = "s_BODEGA"
        Public Const MES As String = "s_MES"

    End Class	
#End Region		
	
End Class
