' Maps rows of the Liquidacionconfeccionesprodt_detalles table to an entity built on the dOOdads
' SqlClientEntity base, with typed and string-typed accessors for its fourteen columns. Reads go
' through stored procedures named from SchemaStoredProcedure, and inserts, updates and deletes get
' their SqlCommands from the overridden Get*Command methods. The Where and Aggregate factories
' hand out clause objects that add parameters to the entity's Query, which is shared state between
' the clauses and the base class. The ColumnNames, PropertyNames and StringPropertyNames classes
' hold the name sets, and the first two translate between database column names and property names
' through lazily built lookup tables.
#Region "Namespaces"
#Region "System Namespaces"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

#End Region


#Region "MyGeneration.dOOdads Namespaces"

Imports MyGeneration.dOOdads

#End Region

#End Region
''' <summary>
''' MustInherit, so callers work through a derived class. That class can override any of the
''' Overridable properties or LoadByPrimaryKey while keeping the column mapping defined here.
''' </summary>
Public MustInherit Class [_Liquidacionconfeccionesprodt_detalles]
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Builds WHERE filters for the owning entity. Each column property adds its WhereParameter to
    ''' the entity's Query the first time it is read. Later reads return the cached instance without
    ''' adding it again, so one filter per column is the normal case. To filter the same column
    ''' twice, for example a range on Cantidad, use TearOff, which adds a fresh parameter on every
    ''' read.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Reading any property here creates a new WhereParameter and registers it with the
        ''' entity's Query immediately. Two reads of TearOff.Valor therefore add two separate
        ''' conditions on the valor column.
        ''' </summary>
        Public Class TearOffWhereParameter

            ''' <summary>
            ''' Keeps the owning clause so the properties can reach that clause's private _entity
            ''' and its Query. Nested VB classes may read private members of the enclosing class.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


            Public ReadOnly Property Numero() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Same pattern for the id column, typed as Int through Parameters.Id.
            ''' </summary>
            Public ReadOnly Property Id() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Asignacion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Asignacion, Parameters.Asignacion)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Referencia() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Descripcion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cantidad() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' The database column is spelled in upper case, matching ColumnNames.UNIDADMEDIDA, and
            ''' its SqlParameter is Char(15).
            ''' </summary>
            Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cantidadentregada() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidadentregada, Parameters.Cantidadentregada)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Valor() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Subtotal() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Subtotal, Parameters.Subtotal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Costotalproceso() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Costotalproceso, Parameters.Costotalproceso)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Anulado() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Ccostos() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Observaciones filters use the VarChar(4000) parameter definition from
            ''' Parameters.Observaciones.
            ''' </summary>
            Public ReadOnly Property Observaciones() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Observaciones, Parameters.Observaciones)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back-reference set once in the constructor. It is never reassigned, so a tear-off
            ''' always feeds the query of the entity that created its clause.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' Lazy cache. On the first read, TearOff.Numero creates the parameter and adds it to the
        ''' query, and the result is stored in _Numero_W. Later reads return that stored object, so
        ''' a caller can set its value and operator across several statements without duplicating
        ''' the condition.
        ''' </summary>
        Public ReadOnly Property Numero() As WhereParameter 
            Get
                If _Numero_W Is Nothing Then
                    _Numero_W = TearOff.Numero
                End If
                Return _Numero_W
            End Get
        End Property

        ''' <summary>
        ''' Example: reading Where.Id three times adds exactly one id condition to the query.
        ''' Reading Where.TearOff.Id three times adds three.
        ''' </summary>
        Public ReadOnly Property Id() As WhereParameter 
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        Public ReadOnly Property Asignacion() As WhereParameter 
            Get
                If _Asignacion_W Is Nothing Then
                    _Asignacion_W = TearOff.Asignacion
                End If
                Return _Asignacion_W
            End Get
        End Property

        Public ReadOnly Property Referencia() As WhereParameter 
            Get
                If _Referencia_W Is Nothing Then
                    _Referencia_W = TearOff.Referencia
                End If
                Return _Referencia_W
            End Get
        End Property

        Public ReadOnly Property Descripcion() As WhereParameter 
            Get
                If _Descripcion_W Is Nothing Then
                    _Descripcion_W = TearOff.Descripcion
                End If
                Return _Descripcion_W
            End Get
        End Property

        ''' <summary>
        ''' Cantidad conditions are built with the Decimal parameter definition, so values compared
        ''' here follow decimal typing, not string typing.
        ''' </summary>
        Public ReadOnly Property Cantidad() As WhereParameter 
            Get
                If _Cantidad_W Is Nothing Then
                    _Cantidad_W = TearOff.Cantidad
                End If
                Return _Cantidad_W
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

        Public ReadOnly Property Cantidadentregada() As WhereParameter 
            Get
                If _Cantidadentregada_W Is Nothing Then
                    _Cantidadentregada_W = TearOff.Cantidadentregada
                End If
                Return _Cantidadentregada_W
            End Get
        End Property

        Public ReadOnly Property Valor() As WhereParameter 
            Get
                If _Valor_W Is Nothing Then
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
            End Get
        End Property

        Public ReadOnly Property Subtotal() As WhereParameter 
            Get
                If _Subtotal_W Is Nothing Then
                    _Subtotal_W = TearOff.Subtotal
                End If
                Return _Subtotal_W
            End Get
        End Property

        Public ReadOnly Property Costotalproceso() As WhereParameter 
            Get
                If _Costotalproceso_W Is Nothing Then
                    _Costotalproceso_W = TearOff.Costotalproceso
                End If
                Return _Costotalproceso_W
            End Get
        End Property

        ''' <summary>
        ''' Anulado is an Int column, so its condition uses the Int parameter definition even though
        ''' callers may treat it like a flag.
        ''' </summary>
        Public ReadOnly Property Anulado() As WhereParameter 
            Get
                If _Anulado_W Is Nothing Then
                    _Anulado_W = TearOff.Anulado
                End If
                Return _Anulado_W
            End Get
        End Property

        Public ReadOnly Property Ccostos() As WhereParameter 
            Get
                If _Ccostos_W Is Nothing Then
                    _Ccostos_W = TearOff.Ccostos
                End If
                Return _Ccostos_W
            End Get
        End Property

        Public ReadOnly Property Observaciones() As WhereParameter 
            Get
                If _Observaciones_W Is Nothing Then
                    _Observaciones_W = TearOff.Observaciones
                End If
                Return _Observaciones_W
            End Get
        End Property

        ''' <summary>
        ''' One cache slot per column. Nothing means the column's condition has not been added since
        ''' construction or since the last WhereClauseReset.
        ''' </summary>
        Private _Numero_W As WhereParameter = Nothing
        Private _Id_W As WhereParameter = Nothing
        Private _Asignacion_W As WhereParameter = Nothing
        Private _Referencia_W As WhereParameter = Nothing
        Private _Descripcion_W As WhereParameter = Nothing
        Private _Cantidad_W As WhereParameter = Nothing
        Private _UNIDADMEDIDA_W As WhereParameter = Nothing
        Private _Cantidadentregada_W As WhereParameter = Nothing
        Private _Valor_W As WhereParameter = Nothing
        Private _Subtotal_W As WhereParameter = Nothing
        Private _Costotalproceso_W As WhereParameter = Nothing
        Private _Anulado_W As WhereParameter = Nothing
        Private _Ccostos_W As WhereParameter = Nothing
        Private _Observaciones_W As WhereParameter = Nothing

        ''' <summary>
        ''' Returns the clause to an empty state. The per-column caches are cleared and the entity's
        ''' Query drops every where parameter, including those added through TearOff. Both parts are
        ''' needed. If only the query were flushed, a cached property would hand back a parameter
        ''' that is no longer in the query, and the filter would silently disappear. If only the
        ''' caches were cleared, the old conditions would stay in the query next to the new ones.
        ''' </summary>
        Public Sub WhereClauseReset()

            _Numero_W = Nothing
            _Id_W = Nothing
            _Asignacion_W = Nothing
            _Referencia_W = Nothing
            _Descripcion_W = Nothing
            _Cantidad_W = Nothing
            _UNIDADMEDIDA_W = Nothing
            _Cantidadentregada_W = Nothing
            _Valor_W = Nothing
            _Subtotal_W = Nothing
            _Costotalproceso_W = Nothing
            _Anulado_W = Nothing
            _Ccostos_W = Nothing
            _Observaciones_W = Nothing
            ' Runs after the caches are cleared, so the next property read rebuilds and re-adds
            ' its parameter to the now empty list.
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
		''' <summary>
		''' The entity whose Query receives every parameter created by this clause and its tear-off.
		''' It is set once in the constructor.
		''' </summary>
		Private _entity As BusinessEntity
		
        ''' <summary>
        ''' Takes the entity that owns the query. The Where factory passes the containing entity
        ''' instance.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' A single tear-off object is created on first use and reused afterwards. It holds no
        ''' per-column state, so sharing it is harmless, and each of its reads still adds a new
        ''' parameter.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter = Nothing
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

    End Class
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Counterpart of WhereClause for aggregate expressions. Column properties here create
    ''' AggregateParameter objects and register them through AddAggregateParameter instead of
    ''' AddWhereParemeter. The same caching rule applies: the plain properties add once, and TearOff
    ''' adds on every read.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Every property read creates and registers a new AggregateParameter. This allows, for
        ''' example, two different aggregates over Subtotal in one query.
        ''' </summary>
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
		
        
            Public ReadOnly Property Numero() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Id() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Asignacion() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Asignacion, Parameters.Asignacion)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Referencia() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Referencia, Parameters.Referencia)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Descripcion() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descripcion, Parameters.Descripcion)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cantidad() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad, Parameters.Cantidad)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cantidadentregada() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidadentregada, Parameters.Cantidadentregada)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Valor() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Subtotal aggregates carry the Decimal parameter definition from Parameters.Subtotal.
            ''' </summary>
            Public ReadOnly Property Subtotal() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Subtotal, Parameters.Subtotal)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Costotalproceso() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Costotalproceso, Parameters.Costotalproceso)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Anulado() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Ccostos() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ccostos, Parameters.Ccostos)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Observaciones() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Observaciones, Parameters.Observaciones)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Owning aggregate clause, used to reach its private _entity.
            ''' </summary>
            Private _clause as AggregateClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read adds the aggregate through TearOff and caches it. Later reads reuse the
        ''' cached object, so the same aggregate is not added twice.
        ''' </summary>
        Public ReadOnly Property Numero() As AggregateParameter 
            Get
                If _Numero_W Is Nothing Then
                    _Numero_W = TearOff.Numero
                End If
                Return _Numero_W
            End Get
        End Property

        Public ReadOnly Property Id() As AggregateParameter 
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        Public ReadOnly Property Asignacion() As AggregateParameter 
            Get
                If _Asignacion_W Is Nothing Then
                    _Asignacion_W = TearOff.Asignacion
                End If
                Return _Asignacion_W
            End Get
        End Property

        Public ReadOnly Property Referencia() As AggregateParameter 
            Get
                If _Referencia_W Is Nothing Then
                    _Referencia_W = TearOff.Referencia
                End If
                Return _Referencia_W
            End Get
        End Property

        Public ReadOnly Property Descripcion() As AggregateParameter 
            Get
                If _Descripcion_W Is Nothing Then
                    _Descripcion_W = TearOff.Descripcion
                End If
                Return _Descripcion_W
            End Get
        End Property

        Public ReadOnly Property Cantidad() As AggregateParameter 
            Get
                If _Cantidad_W Is Nothing Then
                    _Cantidad_W = TearOff.Cantidad
                End If
                Return _Cantidad_W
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

        Public ReadOnly Property Cantidadentregada() As AggregateParameter 
            Get
                If _Cantidadentregada_W Is Nothing Then
                    _Cantidadentregada_W = TearOff.Cantidadentregada
                End If
                Return _Cantidadentregada_W
            End Get
        End Property

        Public ReadOnly Property Valor() As AggregateParameter 
            Get
                If _Valor_W Is Nothing Then
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
            End Get
        End Property

        ''' <summary>
        ''' Example: reading Aggregate.Subtotal twice yields one subtotal aggregate, while
        ''' Aggregate.TearOff.Subtotal read twice yields two.
        ''' </summary>
        Public ReadOnly Property Subtotal() As AggregateParameter 
            Get
                If _Subtotal_W Is Nothing Then
                    _Subtotal_W = TearOff.Subtotal
                End If
                Return _Subtotal_W
            End Get
        End Property

        Public ReadOnly Property Costotalproceso() As AggregateParameter 
            Get
                If _Costotalproceso_W Is Nothing Then
                    _Costotalproceso_W = TearOff.Costotalproceso
                End If
                Return _Costotalproceso_W
            End Get
        End Property

        Public ReadOnly Property Anulado() As AggregateParameter 
            Get
                If _Anulado_W Is Nothing Then
                    _Anulado_W = TearOff.Anulado
                End If
                Return _Anulado_W
            End Get
        End Property

        Public ReadOnly Property Ccostos() As AggregateParameter 
            Get
                If _Ccostos_W Is Nothing Then
                    _Ccostos_W = TearOff.Ccostos
                End If
                Return _Ccostos_W
            End Get
        End Property

        Public ReadOnly Property Observaciones() As AggregateParameter 
            Get
                If _Observaciones_W Is Nothing Then
                    _Observaciones_W = TearOff.Observaciones
                End If
                Return _Observaciones_W
            End Get
        End Property

        ''' <summary>
        ''' Cache slots for the aggregate parameters. They share names with the WhereClause fields
        ''' but are separate fields of a separate class.
        ''' </summary>
        Private _Numero_W As AggregateParameter = Nothing
        Private _Id_W As AggregateParameter = Nothing
        Private _Asignacion_W As AggregateParameter = Nothing
        Private _Referencia_W As AggregateParameter = Nothing
        Private _Descripcion_W As AggregateParameter = Nothing
        Private _Cantidad_W As AggregateParameter = Nothing
        Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
        Private _Cantidadentregada_W As AggregateParameter = Nothing
        Private _Valor_W As AggregateParameter = Nothing
        Private _Subtotal_W As AggregateParameter = Nothing
        Private _Costotalproceso_W As AggregateParameter = Nothing
        Private _Anulado_W As AggregateParameter = Nothing
        Private _Ccostos_W As AggregateParameter = Nothing
        Private _Observaciones_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears every cached aggregate and then empties the query's aggregate list. This mirrors
        ''' WhereClauseReset and keeps the caches and the query consistent with each other.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _Numero_W = Nothing
        _Id_W = Nothing
        _Asignacion_W = Nothing
        _Referencia_W = Nothing
        _Descripcion_W = Nothing
        _Cantidad_W = Nothing
        _UNIDADMEDIDA_W = Nothing
        _Cantidadentregada_W = Nothing
        _Valor_W = Nothing
        _Subtotal_W = Nothing
        _Costotalproceso_W = Nothing
        _Anulado_W = Nothing
        _Ccostos_W = Nothing
        _Observaciones_W = Nothing
            ' Flushing after the caches are cleared ensures that later reads re-add their
            ' parameters instead of returning orphaned ones.
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        ''' <summary>
        ''' Entity whose Query holds the aggregate parameters. It is assigned only in the
        ''' constructor.
        ''' </summary>
        Private _entity As BusinessEntity
		
        ''' <summary>
        ''' Receives the owning entity from the Aggregate factory.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        Private _tearOff As TearOffAggregateParameter = Nothing
        ''' <summary>
        ''' Created lazily once per clause and then reused. Each tear-off property read still
        ''' appends a new aggregate.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                if _tearOff Is Nothing Then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

    End Class
#End Region	

#Region "Where Clause Factory"
    ''' <summary>
    ''' Creates the WhereClause on first access and keeps it in _whereClause. Because the caches
    ''' live in that instance, they persist until WhereClauseReset is called or FlushData discards
    ''' the whole clause.
    ''' </summary>
    Public ReadOnly Property Where As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property
#End Region

#Region "Aggregate Clause Factory"
    ''' <summary>
    ''' Lazily creates the AggregateClause bound to this entity. FlushData sets it back to Nothing,
    ''' so the next access builds a clause with empty caches.
    ''' </summary>
    Public ReadOnly Property Aggregate As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Points both the query source and the mapping name at the same table name. Reads and the
    ''' mapping used for updates therefore refer to the same table.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "Liquidacionconfeccionesprodt_detalles"
        Me.MappingName = "Liquidacionconfeccionesprodt_detalles"
    End Sub
#End Region

#Region "Overrides"
    ''' <summary>
    ''' Adds nothing beyond the base behaviour. It exists as an override point that derived classes
    ''' can extend.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' Discards both clause objects before the base flushes its data. The next Where or Aggregate
    ''' access then starts from fresh, empty caches rather than reusing parameters tied to the
    ''' earlier state.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing
        MyBase.FlushData()
    End Sub
#End Region	

#Region "Methods"
#Region "Overloading Query Methods"
'load all data
    Public Function LoadAll() As Boolean
        ' Runs the LoadAll stored procedure with no parameters. The procedure name is composed
        ' from SchemaStoredProcedure and a fixed suffix inside square brackets. The Boolean result
        ' is passed through from LoadFromSql unchanged.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_Liquidacionconfeccionesprodt_detallesLoadAll]", Nothing)
    End Function

	' Primary Key
    Public Overridable Function LoadByPrimaryKey(ByVal Id As Int32) As Boolean
        ' VB names are case-insensitive, so this local variable hides the nested Parameters class
        ' for the rest of the method. That is why the next line must fully qualify the class name.
        Dim parameters As ListDictionary = New ListDictionary()
        ' The key is a new SqlParameter carrying the @Id name and Int type, and the value is the
        ' method argument. The argument itself is also named Id and hides the Id property inside
        ' this method.
        parameters.Add(_Liquidacionconfeccionesprodt_detalles.Parameters.Id, Id)

        ' Loads through the primary-key stored procedure with that single parameter and returns
        ' whatever LoadFromSql reports.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_Liquidacionconfeccionesprodt_detallesLoadByPrimaryKey]", parameters)
    End Function

#End Region	

#End Region	

#Region "Properties"
    ''' <summary>
    ''' Typed accessors read and write the current row's column through the base Get/Set helpers,
    ''' keyed by the constants in ColumnNames. The column-name constant, not the property name,
    ''' decides which field is touched.
    ''' </summary>
    Public Overridable Property Numero As String
        Get
            Return MyBase.GetString(ColumnNames.Numero)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Numero, Value)
        End Set
    End Property
	
    ''' <summary>
    ''' The id column is read and written as Int32. During an insert its value is replaced by the
    ''' output parameter set up in GetInsertCommand.
    ''' </summary>
    Public Overridable Property Id As Int32
        Get
            Return MyBase.GetInteger(ColumnNames.Id)
        End Get
        Set(ByVal Value As Int32)
            MyBase.SetInteger(ColumnNames.Id, Value)
        End Set
    End Property
	
    Public Overridable Property Asignacion As String
        Get
            Return MyBase.GetString(ColumnNames.Asignacion)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Asignacion, Value)
        End Set
    End Property
	
    Public Overridable Property Referencia As String
        Get
            Return MyBase.GetString(ColumnNames.Referencia)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Referencia, Value)
        End Set
    End Property
	
    Public Overridable Property Descripcion As String
        Get
            Return MyBase.GetString(ColumnNames.Descripcion)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Descripcion, Value)
        End Set
    End Property
	
    ''' <summary>
    ''' Quantities and money columns such as this one are exposed as Decimal to match the Decimal
    ''' SqlParameter definitions below.
    ''' </summary>
    Public Overridable Property Cantidad As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Cantidad)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Cantidad, Value)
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
	
    Public Overridable Property Cantidadentregada As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Cantidadentregada)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Cantidadentregada, Value)
        End Set
    End Property
	
    Public Overridable Property Valor As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Valor)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Valor, Value)
        End Set
    End Property
	
    Public Overridable Property Subtotal As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Subtotal)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Subtotal, Value)
        End Set
    End Property
	
    Public Overridable Property Costotalproceso As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Costotalproceso)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Costotalproceso, Value)
        End Set
    End Property
	
    Public Overridable Property Anulado As Int32
        Get
            Return MyBase.GetInteger(ColumnNames.Anulado)
        End Get
        Set(ByVal Value As Int32)
            MyBase.SetInteger(ColumnNames.Anulado, Value)
        End Set
    End Property
	
    ''' <summary>
    ''' Read and written as a string. Its SqlParameter is fixed-width Char(20).
    ''' </summary>
    Public Overridable Property Ccostos As String
        Get
            Return MyBase.GetString(ColumnNames.Ccostos)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Ccostos, Value)
        End Set
    End Property
	
    Public Overridable Property Observaciones As String
        Get
            Return MyBase.GetString(ColumnNames.Observaciones)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Observaciones, Value)
        End Set
    End Property
	

    ''' <summary>
    ''' String view of Numero. A null column reads as String.Empty, so callers cannot tell null from
    ''' an empty value through this property. Writing an empty string stores a database null instead
    ''' of an empty string.
    ''' </summary>
    Public Overridable Property s_Numero As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Numero) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Numero)
            End If
        End Get
        Set(ByVal Value As System.String)
            ' VB string equality treats Nothing as equal to String.Empty, so assigning either ""
            ' or Nothing takes this branch and sets the column to null. A string of spaces is not
            ' empty and goes to the conversion branch.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Numero)
            Else
                ' The text goes through the base string-conversion helper, and its result is
                ' written through the typed Numero property. An override of that property in a
                ' derived class is therefore also run.
                Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, value)
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' Example: assigning "" makes the id column null, while assigning "42" passes through
    ''' SetIntegerAsString and is stored via the Int32 Id property. Reading back a null id gives
    ''' String.Empty rather than "0".
    ''' </summary>
    Public Overridable Property s_Id As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Id) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Id)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Id)
            Else
                Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_Asignacion As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Asignacion) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Asignacion)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Asignacion)
            Else
                Me.Asignacion = MyBase.SetStringAsString(ColumnNames.Asignacion, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_Referencia As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Referencia) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Referencia)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Referencia)
            Else
                Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_Descripcion As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Descripcion) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Descripcion)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Descripcion)
            Else
                Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, value)
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' Decimal column exposed as text. A null reads as String.Empty, and non-empty input is
    ''' converted by SetDecimalAsString before it reaches the Cantidad setter. How that text is
    ''' parsed is decided by the base helper.
    ''' </summary>
    Public Overridable Property s_Cantidad As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Cantidad) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Cantidad)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Cantidad)
            Else
                Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_UNIDADMEDIDA As System.String
        Get
            If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.UNIDADMEDIDA)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
            Else
                Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, value)
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' Same null and empty mapping for the delivered quantity: "" or Nothing becomes a database
    ''' null, and any other text goes through the decimal conversion.
    ''' </summary>
    Public Overridable Property s_Cantidadentregada As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Cantidadentregada) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Cantidadentregada)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Cantidadentregada)
            Else
                Me.Cantidadentregada = MyBase.SetDecimalAsString(ColumnNames.Cantidadentregada, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_Valor As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Valor) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Valor)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Valor)
            Else
                Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_Subtotal As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Subtotal) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Subtotal)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Subtotal)
            Else
                Me.Subtotal = MyBase.SetDecimalAsString(ColumnNames.Subtotal, value)
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' Same null and empty mapping as the other decimal columns, applied to costotalproceso.
    ''' </summary>
    Public Overridable Property s_Costotalproceso As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Costotalproceso) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Costotalproceso)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Costotalproceso)
            Else
                Me.Costotalproceso = MyBase.SetDecimalAsString(ColumnNames.Costotalproceso, value)
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' Integer column handled like s_Id: an empty string stores null, and other text is converted
    ''' by SetIntegerAsString and written through Anulado.
    ''' </summary>
    Public Overridable Property s_Anulado As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Anulado) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Anulado)
            Else
                Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_Ccostos As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Ccostos) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Ccostos)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Ccostos)
            Else
                Me.Ccostos = MyBase.SetStringAsString(ColumnNames.Ccostos, value)
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' Last string-typed accessor. Empty input nulls observaciones, and anything else is passed
    ''' through SetStringAsString to the Observaciones property.
    ''' </summary>
    Public Overridable Property s_Observaciones As System.String
        Get
            If Me.IsColumnNull(ColumnNames.Observaciones) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Observaciones)
            End If
        End Get
        Set(ByVal Value As System.String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Observaciones)
            Else
                Me.Observaciones = MyBase.SetStringAsString(ColumnNames.Observaciones, value)
            End If
        End Set
    End Property
	

#End Region  

#Region "Parameters"
    ''' <summary>
    ''' Each property builds a brand-new SqlParameter on every read. This is required because an
    ''' ADO.NET SqlParameter can belong to only one parameter collection at a time, and these
    ''' definitions are reused across filters, aggregates, lookups and the insert, update and delete
    ''' commands. The names, SqlDbType values and sizes must match the stored procedures'
    ''' declarations.
    ''' </summary>
    Protected class Parameters 
		
        Public Shared ReadOnly Property Numero As SqlParameter
            Get
                ' Char with size 12 describes a fixed-length character parameter of 12 characters.
                Return New SqlParameter("@Numero", SqlDbType.[Char], 12)
        	End Get
        End Property

        Public Shared ReadOnly Property Id As SqlParameter
            Get
                ' Size 0 is passed for fixed-size types such as Int and Decimal, where the type
                ' itself determines the storage size.
                Return New SqlParameter("@Id", SqlDbType.Int, 0)
        	End Get
        End Property

        Public Shared ReadOnly Property Asignacion As SqlParameter
            Get
                ' VarChar of at most 3 characters.
                Return New SqlParameter("@Asignacion", SqlDbType.VarChar, 3)
        	End Get
        End Property

        Public Shared ReadOnly Property Referencia As SqlParameter
            Get
                Return New SqlParameter("@Referencia", SqlDbType.VarChar, 50)
        	End Get
        End Property

        Public Shared ReadOnly Property Descripcion As SqlParameter
            Get
                ' Variable-length text of up to 1000 characters.
                Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 1000)
        	End Get
        End Property

        Public Shared ReadOnly Property Cantidad As SqlParameter
            Get
                ' Decimal with size 0 and no precision or scale set here. Precision and scale are
                ' left at the SqlParameter defaults.
                Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
        	End Get
        End Property

        Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
            Get
                Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.[Char], 15)
        	End Get
        End Property

        Public Shared ReadOnly Property Cantidadentregada As SqlParameter
            Get
                Return New SqlParameter("@Cantidadentregada", SqlDbType.Decimal, 0)
        	End Get
        End Property

        Public Shared ReadOnly Property Valor As SqlParameter
            Get
                Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
        	End Get
        End Property

        Public Shared ReadOnly Property Subtotal As SqlParameter
            Get
                Return New SqlParameter("@Subtotal", SqlDbType.Decimal, 0)
        	End Get
        End Property

        Public Shared ReadOnly Property Costotalproceso As SqlParameter
            Get
                Return New SqlParameter("@Costotalproceso", SqlDbType.Decimal, 0)
        	End Get
        End Property

        Public Shared ReadOnly Property Anulado As SqlParameter
            Get
                Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
        	End Get
        End Property

        Public Shared ReadOnly Property Ccostos As SqlParameter
            Get
                ' Fixed-length Char(20) parameter for the ccostos column.
                Return New SqlParameter("@Ccostos", SqlDbType.[Char], 20)
        	End Get
        End Property

        Public Shared ReadOnly Property Observaciones As SqlParameter
            Get
                ' Largest text parameter in the entity, VarChar of up to 4000 characters.
                Return New SqlParameter("@Observaciones", SqlDbType.VarChar, 4000)
        	End Get
        End Property

	End Class
#End Region	

#Region "ColumnNames"
    ''' <summary>
    ''' Database column names, which are the keys used by every Get/Set helper call, every
    ''' SourceColumn binding and every filter in this class. Most are lower case, so they differ in
    ''' case from the property names.
    ''' </summary>
    Public class ColumnNames
		
        Public Const Numero As String = "numero"
        Public Const Id As String = "id"
        Public Const Asignacion As String = "asignacion"
        Public Const Referencia As String = "referencia"
        Public Const Descripcion As String = "descripcion"
        Public Const Cantidad As String = "cantidad"
        ''' <summary>
        ''' This column name is already upper case and so is identical to its property name.
        ''' </summary>
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const Cantidadentregada As String = "cantidadentregada"
        Public Const Valor As String = "valor"
        Public Const Subtotal As String = "subtotal"
        Public Const Costotalproceso As String = "costotalproceso"
        Public Const Anulado As String = "anulado"
        Public Const Ccostos As String = "ccostos"
        Public Const Observaciones As String = "observaciones"


        ''' <summary>
        ''' Translates a database column name into the matching property name using a shared table
        ''' built on the first call. Example: "cantidadentregada" returns "Cantidadentregada".
        ''' Hashtable keys compare case-sensitively by default, so "Cantidadentregada" finds no
        ''' entry here and returns Nothing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            ' The table is filled only once. After that, every call is a single Hashtable lookup.
            If ht Is Nothing Then

                ht = new Hashtable

                ht(Numero) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Numero
                ht(Id) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Id
                ht(Asignacion) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Asignacion
                ht(Referencia) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Referencia
                ht(Descripcion) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Descripcion
                ht(Cantidad) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Cantidad
                ht(UNIDADMEDIDA) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.UNIDADMEDIDA
                ht(Cantidadentregada) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Cantidadentregada
                ht(Valor) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Valor
                ht(Subtotal) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Subtotal
                ht(Costotalproceso) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Costotalproceso
                ht(Anulado) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Anulado
                ht(Ccostos) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Ccostos
                ht(Observaciones) = _Liquidacionconfeccionesprodt_detalles.PropertyNames.Observaciones

			End If
		
            ' A missing key makes the Hashtable indexer return Nothing, and CType passes that
            ' through. An unknown column name yields Nothing rather than raising an error.
            Return CType(ht(columnName), String)
        End Function
	
        ''' <summary>
        ''' Shared across all instances and derived classes. It stays Nothing until the first
        ''' ToPropertyName call.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing
		
    End Class
#End Region	
	
#Region "PropertyNames"
    ''' <summary>
    ''' Names of the typed properties declared above, paired one-to-one with the constants in
    ''' ColumnNames.
    ''' </summary>
    Public class PropertyNames
		
        Public Const Numero As String = "Numero"
        Public Const Id As String = "Id"
        Public Const Asignacion As String = "Asignacion"
        Public Const Referencia As String = "Referencia"
        Public Const Descripcion As String = "Descripcion"
        Public Const Cantidad As String = "Cantidad"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const Cantidadentregada As String = "Cantidadentregada"
        Public Const Valor As String = "Valor"
        Public Const Subtotal As String = "Subtotal"
        Public Const Costotalproceso As String = "Costotalproceso"
        Public Const Anulado As String = "Anulado"
        Public Const Ccostos As String = "Ccostos"
        Public Const Observaciones As String = "Observaciones"


        ''' <summary>
        ''' Reverse of ColumnNames.ToPropertyName. Example: "Costotalproceso" maps to
        ''' "costotalproceso", and "UNIDADMEDIDA" maps to itself.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then
			
                ht = new Hashtable
				
                ht(Numero) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Numero
                ht(Id) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Id
                ht(Asignacion) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Asignacion
                ht(Referencia) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Referencia
                ht(Descripcion) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Descripcion
                ht(Cantidad) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Cantidad
                ht(UNIDADMEDIDA) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.UNIDADMEDIDA
                ht(Cantidadentregada) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Cantidadentregada
                ht(Valor) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Valor
                ht(Subtotal) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Subtotal
                ht(Costotalproceso) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Costotalproceso
                ht(Anulado) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Anulado
                ht(Ccostos) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Ccostos
                ht(Observaciones) = _Liquidacionconfeccionesprodt_detalles.ColumnNames.Observaciones

			End If
			
            ' The lookup is case-sensitive like its counterpart, so "numero" returns Nothing here
            ' because the key is "Numero". Unknown names also yield Nothing.
            Return CType(ht(propertyName), String)
        End Function
	
        ''' <summary>
        ''' A separate shared table from the one in ColumnNames. Each table is built independently
        ''' on its own first use.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing
		
    End Class
#End Region	
	
#Region "StringPropertyNames"
    ''' <summary>
    ''' Spells out the names of the s_ string-typed properties, one for each column, for code that
    ''' refers to those properties by name.
    ''' </summary>
    Public class StringPropertyNames
		
        Public Const Numero As String = "s_Numero"
        Public Const Id As String = "s_Id"
        Public Const Asignacion As String = "s_Asignacion"
        Public Const Referencia As String = "s_Referencia"
        Public Const Descripcion As String = "s_Descripcion"
        Public Const Cantidad As String = "s_Cantidad"
        Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
        Public Const Cantidadentregada As String = "s_Cantidadentregada"
        Public Const Valor As String = "s_Valor"
        Public Const Subtotal As String = "s_Subtotal"
        Public Const Costotalproceso As String = "s_Costotalproceso"
        Public Const Anulado As String = "s_Anulado"
        Public Const Ccostos As String = "s_Ccostos"
        Public Const Observaciones As String = "s_Observaciones"


    End Class
#End Region		
	
#Region "Where Clause"
    ''' <summary>
    ''' Backing fields for the Where and Aggregate factories. Nothing means the clause has not been
    ''' created yet or was discarded by FlushData.
    ''' </summary>
    Private _whereClause as WhereClause = Nothing
    Private _aggregateClause as AggregateClause = Nothing
#End Region	

#Region "Aggregate Clause"
#End Region	

    Protected Overrides Function GetInsertCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_Liquidacionconfeccionesprodt_detallesInsert]" 
        ' Runs before the Id lookup below, which depends on @Id already being in the collection.
        Me.CreateParameters(cmd)
                       
        Dim p As SqlParameter
        ' A fresh Parameters.Id instance is created only to read its name, "@Id". The parameter
        ' actually changed is the one CreateParameters already added under that name.
        p = cmd.Parameters(Parameters.Id.ParameterName)
        p.Direction = ParameterDirection.Output

        Return cmd

    End Function

    ''' <summary>
    ''' Update command that sends every column, id included, as input parameters taken from each
    ''' row's current values.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_Liquidacionconfeccionesprodt_detallesUpdate]" 
        Me.CreateParameters(cmd) 
        Return cmd
    End Function

    Protected Overrides Function GetDeleteCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_Liquidacionconfeccionesprodt_detallesDelete]" 
        Dim p As SqlParameter

        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        ' Uses the row's current id value as the key for the delete.
        p.SourceVersion = DataRowVersion.Current

        Return cmd
    End Function	

    ''' <summary>
    ''' Adds one parameter per column. Each is tied to its column through SourceColumn and reads the
    ''' row's current version. SqlClient matches stored-procedure parameters by name, so the order
    ''' of additions does not have to follow the procedure's declaration order, but every name must
    ''' exist in the procedure.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
    
        Dim p As SqlParameter
        ' A new SqlParameter from the Parameters class is added here. Because each command gets
        ' its own instances, the insert and update commands never share a parameter object.
        p = cmd.Parameters.Add(Parameters.Numero)
        p.SourceColumn = ColumnNames.Numero
        ' DataRowVersion.Current sends edited values, not the values originally loaded. This
        ' applies to every parameter added in this method.
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Asignacion)
        p.SourceColumn = ColumnNames.Asignacion
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Referencia)
        p.SourceColumn = ColumnNames.Referencia
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Descripcion)
        p.SourceColumn = ColumnNames.Descripcion
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cantidad)
        p.SourceColumn = ColumnNames.Cantidad
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
        p.SourceColumn = ColumnNames.UNIDADMEDIDA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cantidadentregada)
        p.SourceColumn = ColumnNames.Cantidadentregada
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Valor)
        p.SourceColumn = ColumnNames.Valor
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Subtotal)
        p.SourceColumn = ColumnNames.Subtotal
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Costotalproceso)
        p.SourceColumn = ColumnNames.Costotalproceso
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Anulado)
        p.SourceColumn = ColumnNames.Anulado
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Ccostos)
        p.SourceColumn = ColumnNames.Ccostos
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Observaciones)
        p.SourceColumn = ColumnNames.Observaciones
        ' Observaciones is the last parameter added. After this method returns, the insert command
        ' still changes @Id's direction, while the update command is used as built.
        p.SourceVersion = DataRowVersion.Current


    End Sub
	
End Class
