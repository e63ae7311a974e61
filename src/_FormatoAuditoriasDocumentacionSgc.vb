' Maps rows with the columns Consecutivo, Fecha and Area onto a dOOdads SqlClientEntity, which
' must be subclassed before use. Rows are loaded through stored procedures whose names are built
' from SchemaStoredProcedure plus a fixed name. Typed and string properties read and write the
' current row's columns. The Where and Aggregate clauses register filter and aggregate parameters
' on the entity's Query. The insert, update and delete commands bind each parameter to a source
' column so the base class can save rows; FlushData discards both clauses so later queries start
' from fresh ones.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

Public MustInherit Class _FormatoAuditoriasDocumentacionSgc
    Inherits SqlClientEntity

#Region " Where Clause "

    ''' <summary>
    ''' Keeps one cached WhereParameter per column, so repeated reads of a property refer to the
    ''' same condition.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created on first use and then reused; it is the only path that creates and registers new
        ''' where parameters.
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

        ''' <summary>
        ''' Unlike the cached properties on WhereClause, every read here builds a new parameter and
        ''' adds it to the query, so two reads give two conditions on the same column, for example a
        ''' lower and an upper bound on Fecha.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


            ''' <summary>
            ''' The column name and a fresh SqlParameter are paired here, and the parameter is
            ''' registered on the owning entity's query before it is returned.
            ''' </summary>
            Public ReadOnly Property Consecutivo() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property Area() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.Area, Parameters.Area)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property


            Private _clause As WhereClause
        End Class

#End Region

        ''' <summary>
        ''' The first read registers a parameter through TearOff and caches it; later reads return
        ''' the cached object and add nothing more to the query.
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

        Public ReadOnly Property Area() As WhereParameter
            Get
                If _Area_W Is Nothing Then
                    _Area_W = TearOff.Area
                End If
                Return _Area_W
            End Get
        End Property

        Private _Consecutivo_W As WhereParameter = Nothing
        Private _Fecha_W As WhereParameter = Nothing
        Private _Area_W As WhereParameter = Nothing

        ''' <summary>
        ''' Both steps are needed: clearing only the fields would leave the old conditions in the
        ''' query, and flushing only the query would leave the properties returning parameters the
        ''' query no longer holds.
        ''' </summary>
        Public Sub WhereClauseReset()

            _Consecutivo_W = Nothing
            _Fecha_W = Nothing
            _Area_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub

        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
    End Class

    ''' <summary>
    ''' Built lazily for this entity; FlushData sets the field back to Nothing, so the next read
    ''' creates a clause with empty caches.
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
    ''' Follows the same pattern as WhereClause, but its parameters go to the query's aggregate list
    ''' instead of its where list.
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

        ''' <summary>
        ''' Repeated reads return the cached parameter and register it only once; use
        ''' TearOff.Consecutivo for a second aggregate on the same column.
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

        Public ReadOnly Property Area() As AggregateParameter
            Get
                If _Area_W Is Nothing Then
                    _Area_W = TearOff.Area
                End If
                Return _Area_W
            End Get
        End Property

        Private _Consecutivo_W As AggregateParameter = Nothing
        Private _Fecha_W As AggregateParameter = Nothing
        Private _Area_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cached parameters and the query's aggregate list together so the cache and
        ''' the query stay consistent.
        ''' </summary>
        Public Sub AggregateClauseReset()

            _Consecutivo_W = Nothing
            _Fecha_W = Nothing
            _Area_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Each read creates and registers a new AggregateParameter, so reading a property twice
        ''' adds two aggregates.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

            Public ReadOnly Property Consecutivo() As AggregateParameter
                Get
                    Dim param As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
                    Me._clause._entity.Query.AddAggregateParameter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property Fecha() As AggregateParameter
                Get
                    Dim param As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
                    Me._clause._entity.Query.AddAggregateParameter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property Area() As AggregateParameter
                Get
                    Dim param As AggregateParameter = New AggregateParameter(ColumnNames.Area, Parameters.Area)
                    Me._clause._entity.Query.AddAggregateParameter(param)
                    Return param
                End Get
            End Property


            Private _clause As AggregateClause
        End Class
#End Region

        Private _tearOff As TearOffAggregateParameter = Nothing

        Private _entity As BusinessEntity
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
    ''' The table or view name is set as both the query source and the mapping name used by the base
    ''' class.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "FormatoAuditoriasDocumentacionSgc"
        Me.MappingName = "FormatoAuditoriasDocumentacionSgc"
    End Sub

    '=================================================================
    '  Public Overrides Sub AddNew()
    '=================================================================
    Public Overrides Sub AddNew()
        MyBase.AddNew()

    End Sub


    ''' <summary>
    ''' The clauses are dropped before the base flush so their cached parameters do not outlive the
    ''' data and query they were registered on.
    ''' </summary>
    Public Overrides Sub FlushData()

        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub


    '	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"
    ' LoadAll
    '	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"
    Public Function LoadAll() As Boolean

        ' Nothing is passed because the procedure that loads every row takes no parameters.
        Dim paramList As ListDictionary = Nothing


        ' The brackets wrap the schema prefix and the procedure name together; the result of
        ' LoadFromSql is returned unchanged.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_FormatoAuditoriasDocumentacionSgcLoadAll]", paramList, CommandType.StoredProcedure)

    End Function

    '	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"
    ' Load by all Primary Key(s)
    '	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"	"
    Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean

        ' The key is a fresh @Consecutivo SqlParameter object, with the requested value stored
        ' against it.
        Dim paramList As ListDictionary = New ListDictionary()
        paramList.Add(_FormatoAuditoriasDocumentacionSgc.Parameters.Consecutivo, Consecutivo)


        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_FormatoAuditoriasDocumentacionSgcLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

    End Function

#Region "Parameters"
    ''' <summary>
    ''' Each property returns a new SqlParameter on every read, so no two commands share a parameter
    ''' object; Int and DateTime use size 0, while Area is limited to VarChar 4000.
    ''' </summary>
    Protected Class Parameters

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

        Public Shared ReadOnly Property Area As SqlParameter
            Get
                Return New SqlParameter("@Area", SqlDbType.VarChar, 4000)
            End Get
        End Property

    End Class
#End Region

#Region "ColumnNames"
    Public Class ColumnNames

        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"
        Public Const Area As String = "Area"

        ''' <summary>
        ''' The map is built on the first call and reused afterwards; a name not in it returns
        ''' Nothing. Column and property names are identical here, so "Fecha" maps to "Fecha".
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then

                ht = New Hashtable

                ht(Consecutivo) = _FormatoAuditoriasDocumentacionSgc.PropertyNames.Consecutivo
                ht(Fecha) = _FormatoAuditoriasDocumentacionSgc.PropertyNames.Fecha
                ht(Area) = _FormatoAuditoriasDocumentacionSgc.PropertyNames.Area

            End If

            Return CType(ht(columnName), String)

        End Function

        Shared Private ht As Hashtable = Nothing
    End Class
#End Region

#Region "PropertyNames"
    Public Class PropertyNames

        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"
        Public Const Area As String = "Area"

        ''' <summary>
        ''' Inverse of ColumnNames.ToPropertyName, built lazily in the same way; an unknown property
        ''' name returns Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = New Hashtable

                ht(Consecutivo) = _FormatoAuditoriasDocumentacionSgc.ColumnNames.Consecutivo
                ht(Fecha) = _FormatoAuditoriasDocumentacionSgc.ColumnNames.Fecha
                ht(Area) = _FormatoAuditoriasDocumentacionSgc.ColumnNames.Area

            End If

            Return CType(ht(propertyName), String)

        End Function

        Shared Private ht As Hashtable = Nothing
    End Class
#End Region

#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the string-typed s_ properties, for code that binds to those properties by name
    ''' rather than to the typed ones.
    ''' </summary>
    Public Class StringPropertyNames

        Public Const Consecutivo As String = "s_Consecutivo"
        Public Const Fecha As String = "s_Fecha"
        Public Const Area As String = "s_Area"

    End Class
#End Region

#Region "Properties"
    ''' <summary>
    ''' Value is read from and written to the Consecutivo column of the current row through the base
    ''' class's typed accessors.
    ''' </summary>
    Public Overridable Property Consecutivo As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Consecutivo)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Consecutivo, Value)
        End Set
    End Property

    Public Overridable Property Fecha As DateTime
        Get
            Return MyBase.GetDateTime(ColumnNames.Fecha)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.Fecha, Value)
        End Set
    End Property

    Public Overridable Property Area As String
        Get
            Return MyBase.GetString(ColumnNames.Area)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Area, Value)
        End Set
    End Property


#End Region

#Region "String Properties"

    ''' <summary>
    ''' Provides a text view of the column in which a database null and String.Empty correspond:
    ''' null reads as String.Empty, and setting String.Empty stores null.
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
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Consecutivo)
            Else
                ' Any non-empty text is handed to SetIntegerAsString, and its result is assigned
                ' through the typed Consecutivo property, so an override of that property also
                ' sees the change; for example "42" ends up as Consecutivo = 42.
                Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String.Empty reads and writes as a null Fecha; any other text goes through
    ''' SetDateTimeAsString and then the typed Fecha setter.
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
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Fecha)
            Else
                Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Area is already text, so only String.Empty is treated specially and stored as a database
    ''' null.
    ''' </summary>
    Public Overridable Property s_Area As String
        Get
            If Me.IsColumnNull(ColumnNames.Area) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Area)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Area)
            Else
                Me.Area = MyBase.SetStringAsString(ColumnNames.Area, Value)
            End If
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Builds the command the base class runs for new rows; all three columns are bound from the
    ''' row's current values.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_FormatoAuditoriasDocumentacionSgcInsert]"

        CreateParameters(cmd)

        Dim p As SqlParameter
        ' A fresh Parameters.Consecutivo is used only for its name, "@Consecutivo", to find the
        ' parameter already added to the command.
        p = cmd.Parameters(_FormatoAuditoriasDocumentacionSgc.Parameters.Consecutivo.ParameterName)
        ' Marked as output so the insert procedure can return the key value, which then flows back
        ' into the row's Consecutivo column.
        p.Direction = ParameterDirection.Output

        Return cmd

    End Function


    ''' <summary>
    ''' Sends all three current column values; the procedure receives Consecutivo along with the
    ''' other two to identify the row.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_FormatoAuditoriasDocumentacionSgcUpdate]"

        CreateParameters(cmd)

        Return cmd

    End Function

    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_FormatoAuditoriasDocumentacionSgcDelete]"

        Dim p As SqlParameter
        p = cmd.Parameters.Add(_FormatoAuditoriasDocumentacionSgc.Parameters.Consecutivo)
        p.SourceColumn = ColumnNames.Consecutivo
        p.SourceVersion = DataRowVersion.Current

        Return cmd

    End Function

    Private Sub CreateParameters(ByVal cmd As SqlCommand)

        Dim p As SqlParameter
        p = cmd.Parameters.Add(_FormatoAuditoriasDocumentacionSgc.Parameters.Consecutivo)
        p.SourceColumn = ColumnNames.Consecutivo
        ' The Current version supplies the row's present values rather than the ones it had when
        ' loaded.
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(_FormatoAuditoriasDocumentacionSgc.Parameters.Fecha)
        p.SourceColumn = ColumnNames.Fecha
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(_FormatoAuditoriasDocumentacionSgc.Parameters.Area)
        p.SourceColumn = ColumnNames.Area
        p.SourceVersion = DataRowVersion.Current


    End Sub

End Class
