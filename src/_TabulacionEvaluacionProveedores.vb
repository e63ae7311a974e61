' Maps the TabulacionEvaluacionProveedores table, with its integer key Consecutivo and its date
' column Fecha, onto a dOOdads SqlClientEntity. Loads, inserts, updates and deletes all run
' through stored procedures. Each procedure name is the SchemaStoredProcedure prefix plus a fixed
' suffix, wrapped in brackets, and each parameter is bound to its column through ColumnNames.
' Where and Aggregate are clause objects created on first use; their column properties register
' parameters with the entity's Query and cache them until reset, and FlushData discards both
' clauses. Typed properties read and write column values through the base getters and setters,
' while the s_ properties use strings, with an empty string standing for database null.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

Public MustInherit Class _TabulacionEvaluacionProveedores
    Inherits SqlClientEntity

    ''' <summary>
    ''' QuerySource and MappingName are both set to the same table name, so queries and column
    ''' mapping refer to one table.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "TabulacionEvaluacionProveedores"
        Me.MappingName = "TabulacionEvaluacionProveedores"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds the owning entity and one cached WhereParameter per column, so each column gets at
    ''' most one condition through the cached properties.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Each property read here builds a new WhereParameter and adds it to the query, so reading
        ''' Fecha twice adds two conditions; use this when one column needs more than one condition,
        ''' such as two bounds on Fecha.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
		
	
            Public ReadOnly Property Consecutivo() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read creates the parameter through TearOff, which also registers it in the
        ''' query; later reads return that same object and add nothing more until WhereClauseReset.
        ''' </summary>
        Public ReadOnly Property Consecutivo() As WhereParameter 
            Get
                If _Consecutivo_W Is Nothing Then
                    _Consecutivo_W = TearOff.Consecutivo
                End If
                Return _Consecutivo_W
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

        Private _Consecutivo_W As WhereParameter = Nothing
        Private _Fecha_W As WhereParameter = Nothing

        ''' <summary>
        ''' Both steps are needed: clearing only the cache would leave the old conditions in the
        ''' query, and flushing only the query would let later reads return cached parameters that
        ''' are no longer in it.
        ''' </summary>
        Public Sub WhereClauseReset()

            _Consecutivo_W = Nothing
            _Fecha_W = Nothing
                Me._entity.Query.FlushWhereParameters()

        End Sub
	
        Private _entity As BusinessEntity
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub	

        ''' <summary>
        ''' Created once per WhereClause and reused, since it keeps only the back reference to this
        ''' clause.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Private _tearOff As TearOffWhereParameter = Nothing
    End Class

    ''' <summary>
    ''' Created on first access with this entity as owner; after FlushData the field is Nothing
    ''' again, so the next access builds a new clause with empty caches.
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
    ''' Follows the same pattern as WhereClause but registers AggregateParameter objects through
    ''' AddAggregateParameter.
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

#Region "TearOff's"
        ''' <summary>
        ''' Each read creates and registers a new aggregate parameter, so repeated reads add
        ''' repeated aggregates on the same column.
        ''' </summary>
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
		
	
        Public ReadOnly Property Consecutivo() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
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


            Private _clause as AggregateClause
        End Class
#End Region	

        ''' <summary>
        ''' Caches the first aggregate parameter per column, so repeated reads register it only
        ''' once.
        ''' </summary>
        Public ReadOnly Property Consecutivo() As AggregateParameter 
            Get
                If _Consecutivo_W Is Nothing Then
                    _Consecutivo_W = TearOff.Consecutivo
                End If
                Return _Consecutivo_W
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

        Private _Consecutivo_W As AggregateParameter = Nothing
        Private _Fecha_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cached parameters and the query's aggregate list together, for the same
        ''' reason as WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _Consecutivo_W = Nothing
        _Fecha_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter = Nothing
    End Class

    ''' <summary>
    ''' Created lazily like Where and likewise reset to Nothing by FlushData.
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

    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub	

    ''' <summary>
    ''' Drops both clause objects before the base flush, so no cached parameter from an earlier
    ''' query is returned by later reads of Where or Aggregate.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing
        MyBase.FlushData()
    End Sub		

    ''' <summary>
    ''' Passes no parameters; with a prefix of "dbo." the command text becomes
    ''' "[dbo.proc_TabulacionEvaluacionProveedoresLoadAll]". The Boolean result comes straight from
    ''' LoadFromSql.
    ''' </summary>
    Public Function LoadAll() As Boolean
	
        Dim parameters As ListDictionary = Nothing

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TabulacionEvaluacionProveedoresLoadAll]", parameters)
		
    End Function


    Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_TabulacionEvaluacionProveedores.Parameters.Consecutivo, Consecutivo)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TabulacionEvaluacionProveedoresLoadByPrimaryKey]", parameters)

    End Function

    Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TabulacionEvaluacionProveedoresInsert]"

        CreateParameters(cmd)

        Dim p As SqlParameter = cmd.Parameters(_TabulacionEvaluacionProveedores.Parameters.Consecutivo.ParameterName)
        p.Direction = ParameterDirection.Output

        Return cmd

    End Function

    ''' <summary>
    ''' Sends both columns as input parameters, taken from the row's current values.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TabulacionEvaluacionProveedoresUpdate]"

        CreateParameters(cmd)

        Return cmd

    End Function

    ''' <summary>
    ''' Only the key is sent, bound to the row's current Consecutivo value.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TabulacionEvaluacionProveedoresDelete]"

        Dim p As SqlParameter = cmd.Parameters.Add(_TabulacionEvaluacionProveedores.Parameters.Consecutivo)
        p.SourceColumn = ColumnNames.Consecutivo
        p.SourceVersion = DataRowVersion.Current

        Return cmd

    End Function

    Private Sub CreateParameters(ByVal cmd As SqlCommand)

        Dim p As SqlParameter = cmd.Parameters.Add(_TabulacionEvaluacionProveedores.Parameters.Consecutivo)
        p.SourceColumn = ColumnNames.Consecutivo
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(_TabulacionEvaluacionProveedores.Parameters.Fecha)
        p.SourceColumn = ColumnNames.Fecha
        p.SourceVersion = DataRowVersion.Current

    End Sub

#Region "Parameters"
    ''' <summary>
    ''' Every property read returns a new SqlParameter, because one SqlParameter cannot belong to
    ''' two SqlParameterCollections at once; sharing one instance across the insert, update and
    ''' delete commands would throw.
    ''' </summary>
    Protected class Parameters 
		
        Public Shared ReadOnly Property Consecutivo As SqlParameter
            Get
                Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
            End Get
        End Property
		
        Public Shared ReadOnly Property Fecha As SqlParameter
            Get
                Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
            End Get
        End Property
	
    End Class
#End Region	

#Region "ColumnNames"
    ''' <summary>
    ''' The lookup table is filled on the first call; ToPropertyName("Fecha") returns "Fecha", and
    ''' an unknown name returns Nothing because a Hashtable yields Nothing for a missing key.
    ''' </summary>
    Public class ColumnNames
	
        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"

        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
                ht = new Hashtable
				
                ht(Consecutivo) = _TabulacionEvaluacionProveedores.PropertyNames.Consecutivo
                ht(Fecha) = _TabulacionEvaluacionProveedores.PropertyNames.Fecha

            End If
            Return CType(ht(columnName),String)

        End Function
		
        Shared Private ht As Hashtable = Nothing		
    End Class
#End Region	
	
#Region "PropertyNames"
    Public class PropertyNames
	
        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"

        ''' <summary>
        ''' Works the same way as ToPropertyName in the other direction, with its own lazily filled
        ''' table, so an unknown property name returns Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then
                ht = new Hashtable
				
                ht(Consecutivo) = _TabulacionEvaluacionProveedores.ColumnNames.Consecutivo
                ht(Fecha) = _TabulacionEvaluacionProveedores.ColumnNames.Fecha

            End If
            Return CType(ht(propertyName),String)

        End Function

        Shared Private ht As Hashtable = Nothing		
		
    End Class
#End Region		
	
#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the string-typed s_ properties, each formed as "s_" plus the column name.
    ''' </summary>
    Public class StringPropertyNames
	
        Public Const Consecutivo As String = "s_Consecutivo"
        Public Const Fecha As String = "s_Fecha"

    End Class
#End Region		
	
#Region "Properties"
    ''' <summary>
    ''' Reads and writes the column through the base integer accessors.
    ''' </summary>
    Public Overridable Property Consecutivo As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Consecutivo)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Consecutivo, Value)
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the column through the base date accessors.
    ''' </summary>
    Public Overridable Property Fecha As DateTime
        Get
            Return MyBase.GetDateTime(ColumnNames.Fecha)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.Fecha, Value)
        End Set
    End Property


#End Region  

#Region "String Properties"

    ''' <summary>
    ''' The getter returns String.Empty for a null column. In the setter, VB string equality treats
    ''' Nothing as equal to String.Empty, so both set the column to null; any other text is
    ''' converted by SetIntegerAsString and the result is stored through Consecutivo.
    ''' </summary>
    Public Overridable Property s_Consecutivo As String
        Get
            If Me.IsColumnNull(ColumnNames.Consecutivo) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value
                Me.SetColumnNull(ColumnNames.Consecutivo)
            Else
                Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mirrors s_Consecutivo: the getter returns an empty string for null, an empty or Nothing
    ''' value sets null, and other text is converted by SetDateTimeAsString and stored through
    ''' Fecha.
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
            If String.Empty = value
                Me.SetColumnNull(ColumnNames.Fecha)
            Else
                Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
            End If
        End Set
    End Property


#End Region  

End Class
