' Maps rows of the AccionesPreventivasCorrectivas table onto an abstract business entity built on
' the dOOdads SqlClientEntity base, exposing its twelve columns as typed properties and as string
' (s_) properties. Rows are loaded through stored procedures, either all of them or one by the
' Consecutivo key. Changes are saved through insert, update and delete procedure commands whose
' parameters are bound to row columns by SourceColumn, with Consecutivo returned as an output
' value on insert. Ad hoc queries are shaped through Where and Aggregate clause objects created
' lazily per entity. Their cached parameters must be cleared together with the query's own lists,
' through the reset methods or FlushData.
Imports System.Collections.Specialized
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports MyGeneration.dOOdads


''' <summary>
''' Declared MustInherit, so a concrete subclass must supply the entity that callers actually
''' create; every column property below is Overridable, so that subclass can also intercept reads
''' and writes of individual columns.
''' </summary>
Public MustInherit Class _AccionesPreventivasCorrectivas
    Inherits SqlClientEntity

    ''' <summary>
    ''' Both QuerySource and MappingName are set to the same table name, so dynamic queries built
    ''' from the Where and Aggregate clauses and the mapping of loaded data refer to one table.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "AccionesPreventivasCorrectivas"
        Me.MappingName = "AccionesPreventivasCorrectivas"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions for the owning entity's query. Reading a column property here
    ''' returns one cached WhereParameter per column, while TearOff hands out a new one on every
    ''' read.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is kept so that every parameter this clause creates is registered with that
        ''' entity's Query and not with another entity's.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created once per clause on first use and then reused, so the tear-off object and the
        ''' clause keep pointing at each other for the clause's lifetime.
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
        ''' Each property here builds a brand-new WhereParameter with the Equal operand and adds it
        ''' to the query on every read, with no caching. Reading Fecha twice therefore puts two
        ''' Fecha conditions on the query, which is how one column can be filtered more than once,
        ''' for example with a lower and an upper date bound.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause as WhereClause)
                Me._clause = clause
            End Sub
	
	
            ''' <summary>
            ''' The column name and a fresh SqlParameter from the Parameters class are paired here,
            ''' so the condition carries both the column to compare and the typed, sized parameter
            ''' its value will travel in.
            ''' </summary>
            Public ReadOnly Property Consecutivo() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo, WhereParameter.Operand.Equal)
                    ' Registration happens inside the getter itself, so merely reading the
                    ' property changes the query even if the returned object is never used.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TipoAccion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TipoAccion, Parameters.TipoAccion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ProblemaReal() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ProblemaReal, Parameters.ProblemaReal, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TipoCausa() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TipoCausa, Parameters.TipoCausa, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ExplicacionCausa() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ExplicacionCausa, Parameters.ExplicacionCausa, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Correccion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Correccion, Parameters.Correccion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property AccionCorrectivaPreventiva() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.AccionCorrectivaPreventiva, Parameters.AccionCorrectivaPreventiva, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Empleado() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Empleado, Parameters.Empleado, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FechaEjecucion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FechaEjecucion, Parameters.FechaEjecucion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Observacion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Observacion, Parameters.Observacion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Eficaz() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Eficaz, Parameters.Eficaz, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back-reference to the owning clause; the nested class reaches the clause's private
            ''' _entity through it to find the query to add to.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' Caches the parameter on first read, so repeated reads of Where.Consecutivo return the
        ''' same object and add it to the query only once; use TearOff.Consecutivo to get a second,
        ''' independent condition.
        ''' </summary>
        Public ReadOnly Property Consecutivo() As WhereParameter 
            Get
                If _Consecutivo_W Is Nothing Then
                    _Consecutivo_W = TearOff.Consecutivo
                End If
                Return _Consecutivo_W
            End Get
        End Property

        ''' <summary>
        ''' Same lazy pattern as Consecutivo: the first read creates and registers the Fecha
        ''' condition, and later reads return that object until WhereClauseReset clears the cache.
        ''' </summary>
        Public ReadOnly Property Fecha() As WhereParameter 
            Get
                If _Fecha_W Is Nothing Then
                    _Fecha_W = TearOff.Fecha
                End If
                Return _Fecha_W
            End Get
        End Property

        Public ReadOnly Property TipoAccion() As WhereParameter 
            Get
                If _TipoAccion_W Is Nothing Then
                    _TipoAccion_W = TearOff.TipoAccion
                End If
                Return _TipoAccion_W
            End Get
        End Property

        Public ReadOnly Property ProblemaReal() As WhereParameter 
            Get
                If _ProblemaReal_W Is Nothing Then
                    _ProblemaReal_W = TearOff.ProblemaReal
                End If
                Return _ProblemaReal_W
            End Get
        End Property

        Public ReadOnly Property TipoCausa() As WhereParameter 
            Get
                If _TipoCausa_W Is Nothing Then
                    _TipoCausa_W = TearOff.TipoCausa
                End If
                Return _TipoCausa_W
            End Get
        End Property

        Public ReadOnly Property ExplicacionCausa() As WhereParameter 
            Get
                If _ExplicacionCausa_W Is Nothing Then
                    _ExplicacionCausa_W = TearOff.ExplicacionCausa
                End If
                Return _ExplicacionCausa_W
            End Get
        End Property

        Public ReadOnly Property Correccion() As WhereParameter 
            Get
                If _Correccion_W Is Nothing Then
                    _Correccion_W = TearOff.Correccion
                End If
                Return _Correccion_W
            End Get
        End Property

        Public ReadOnly Property AccionCorrectivaPreventiva() As WhereParameter 
            Get
                If _AccionCorrectivaPreventiva_W Is Nothing Then
                    _AccionCorrectivaPreventiva_W = TearOff.AccionCorrectivaPreventiva
                End If
                Return _AccionCorrectivaPreventiva_W
            End Get
        End Property

        Public ReadOnly Property Empleado() As WhereParameter 
            Get
                If _Empleado_W Is Nothing Then
                    _Empleado_W = TearOff.Empleado
                End If
                Return _Empleado_W
            End Get
        End Property

        Public ReadOnly Property FechaEjecucion() As WhereParameter 
            Get
                If _FechaEjecucion_W Is Nothing Then
                    _FechaEjecucion_W = TearOff.FechaEjecucion
                End If
                Return _FechaEjecucion_W
            End Get
        End Property

        Public ReadOnly Property Observacion() As WhereParameter 
            Get
                If _Observacion_W Is Nothing Then
                    _Observacion_W = TearOff.Observacion
                End If
                Return _Observacion_W
            End Get
        End Property

        ''' <summary>
        ''' Last of the cached column conditions; a column added to the table would need a property
        ''' here, a tear-off property, a cache field and a line in WhereClauseReset to behave like
        ''' the others.
        ''' </summary>
        Public ReadOnly Property Eficaz() As WhereParameter 
            Get
                If _Eficaz_W Is Nothing Then
                    _Eficaz_W = TearOff.Eficaz
                End If
                Return _Eficaz_W
            End Get
        End Property

        ''' <summary>
        ''' One cache slot per column; Nothing means that column's condition has not been requested
        ''' since the clause was created or last reset.
        ''' </summary>
        Private _Consecutivo_W As WhereParameter = Nothing
        Private _Fecha_W As WhereParameter = Nothing
        Private _TipoAccion_W As WhereParameter = Nothing
        Private _ProblemaReal_W As WhereParameter = Nothing
        Private _TipoCausa_W As WhereParameter = Nothing
        Private _ExplicacionCausa_W As WhereParameter = Nothing
        Private _Correccion_W As WhereParameter = Nothing
        Private _AccionCorrectivaPreventiva_W As WhereParameter = Nothing
        Private _Empleado_W As WhereParameter = Nothing
        Private _FechaEjecucion_W As WhereParameter = Nothing
        Private _Observacion_W As WhereParameter = Nothing
        Private _Eficaz_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears the per-column caches and the query's where list together. Clearing only the
        ''' caches would leave old conditions in the query, and flushing only the query would leave
        ''' properties returning parameters that are no longer part of it.
        ''' </summary>
        Public Sub WhereClauseReset()

            _Consecutivo_W = Nothing
            _Fecha_W = Nothing
            _TipoAccion_W = Nothing
            _ProblemaReal_W = Nothing
            _TipoCausa_W = Nothing
            _ExplicacionCausa_W = Nothing
            _Correccion_W = Nothing
            _AccionCorrectivaPreventiva_W = Nothing
            _Empleado_W = Nothing
            _FechaEjecucion_W = Nothing
            _Observacion_W = Nothing
            _Eficaz_W = Nothing
            ' The flush follows the cache clearing, so after this call the query has no where
            ' parameters and the next property read starts a fresh condition.
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' Typed as BusinessEntity and set once from the constructor; both this clause and its
        ''' tear-off go through it to reach the shared Query.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
    End Class	

    ''' <summary>
    ''' Built on first access and reused afterwards, so every caller of Where on this entity shares
    ''' one clause and its cached conditions until FlushData discards it.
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
    ''' Mirrors WhereClause for aggregate columns: named properties cache one AggregateParameter per
    ''' column, and TearOff creates a new one per read, all added to the same entity's Query.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Lazily created once per aggregate clause, like the where tear-off, and kept for the life
        ''' of the clause.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

#Region "AggregateParameter TearOff"
    ''' <summary>
    ''' Unlike the where tear-off, no operand is passed; each property just pairs a column name with
    ''' a new SqlParameter and registers it as an aggregate on every read, so reading a column twice
    ''' aggregates it twice.
    ''' </summary>
    Public class TearOffAggregateParameter

        Public Sub New(ByVal clause as AggregateClause)
            Me._clause = clause
        End Sub
	
		
        Public ReadOnly Property Consecutivo() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
                ' Registration is a side effect of reading the property, so the returned object
                ' only needs to be kept if the caller wants to adjust it further.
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

        Public ReadOnly Property TipoAccion() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TipoAccion, Parameters.TipoAccion)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property ProblemaReal() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ProblemaReal, Parameters.ProblemaReal)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property TipoCausa() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TipoCausa, Parameters.TipoCausa)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property ExplicacionCausa() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ExplicacionCausa, Parameters.ExplicacionCausa)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Correccion() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Correccion, Parameters.Correccion)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property AccionCorrectivaPreventiva() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.AccionCorrectivaPreventiva, Parameters.AccionCorrectivaPreventiva)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Empleado() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Empleado, Parameters.Empleado)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property FechaEjecucion() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FechaEjecucion, Parameters.FechaEjecucion)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Observacion() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Observacion, Parameters.Observacion)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Eficaz() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Eficaz, Parameters.Eficaz)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


        Private _clause as AggregateClause
    End Class
#End Region	

        ''' <summary>
        ''' Cached on first read, so Aggregate.Consecutivo adds a single aggregate no matter how
        ''' often it is read; TearOff.Consecutivo is the route to a second aggregate over the same
        ''' column.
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

        Public ReadOnly Property TipoAccion() As AggregateParameter 
            Get
                If _TipoAccion_W Is Nothing Then
                    _TipoAccion_W = TearOff.TipoAccion
                End If
                Return _TipoAccion_W
            End Get
        End Property

        Public ReadOnly Property ProblemaReal() As AggregateParameter 
            Get
                If _ProblemaReal_W Is Nothing Then
                    _ProblemaReal_W = TearOff.ProblemaReal
                End If
                Return _ProblemaReal_W
            End Get
        End Property

        Public ReadOnly Property TipoCausa() As AggregateParameter 
            Get
                If _TipoCausa_W Is Nothing Then
                    _TipoCausa_W = TearOff.TipoCausa
                End If
                Return _TipoCausa_W
            End Get
        End Property

        Public ReadOnly Property ExplicacionCausa() As AggregateParameter 
            Get
                If _ExplicacionCausa_W Is Nothing Then
                    _ExplicacionCausa_W = TearOff.ExplicacionCausa
                End If
                Return _ExplicacionCausa_W
            End Get
        End Property

        Public ReadOnly Property Correccion() As AggregateParameter 
            Get
                If _Correccion_W Is Nothing Then
                    _Correccion_W = TearOff.Correccion
                End If
                Return _Correccion_W
            End Get
        End Property

        Public ReadOnly Property AccionCorrectivaPreventiva() As AggregateParameter 
            Get
                If _AccionCorrectivaPreventiva_W Is Nothing Then
                    _AccionCorrectivaPreventiva_W = TearOff.AccionCorrectivaPreventiva
                End If
                Return _AccionCorrectivaPreventiva_W
            End Get
        End Property

        Public ReadOnly Property Empleado() As AggregateParameter 
            Get
                If _Empleado_W Is Nothing Then
                    _Empleado_W = TearOff.Empleado
                End If
                Return _Empleado_W
            End Get
        End Property

        Public ReadOnly Property FechaEjecucion() As AggregateParameter 
            Get
                If _FechaEjecucion_W Is Nothing Then
                    _FechaEjecucion_W = TearOff.FechaEjecucion
                End If
                Return _FechaEjecucion_W
            End Get
        End Property

        Public ReadOnly Property Observacion() As AggregateParameter 
            Get
                If _Observacion_W Is Nothing Then
                    _Observacion_W = TearOff.Observacion
                End If
                Return _Observacion_W
            End Get
        End Property

        ''' <summary>
        ''' Final cached aggregate column; it follows the same create-once rule as the others and is
        ''' cleared only by AggregateClauseReset or when FlushData drops the clause.
        ''' </summary>
        Public ReadOnly Property Eficaz() As AggregateParameter 
            Get
                If _Eficaz_W Is Nothing Then
                    _Eficaz_W = TearOff.Eficaz
                End If
                Return _Eficaz_W
            End Get
        End Property

        ''' <summary>
        ''' Aggregate cache slots, one per column, each Nothing until its property is first read.
        ''' </summary>
        Private _Consecutivo_W As AggregateParameter = Nothing
        Private _Fecha_W As AggregateParameter = Nothing
        Private _TipoAccion_W As AggregateParameter = Nothing
        Private _ProblemaReal_W As AggregateParameter = Nothing
        Private _TipoCausa_W As AggregateParameter = Nothing
        Private _ExplicacionCausa_W As AggregateParameter = Nothing
        Private _Correccion_W As AggregateParameter = Nothing
        Private _AccionCorrectivaPreventiva_W As AggregateParameter = Nothing
        Private _Empleado_W As AggregateParameter = Nothing
        Private _FechaEjecucion_W As AggregateParameter = Nothing
        Private _Observacion_W As AggregateParameter = Nothing
        Private _Eficaz_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Resets aggregate state in the same two steps as WhereClauseReset: forget the cached
        ''' parameters, then empty the query's aggregate list, so neither side keeps entries the
        ''' other has dropped.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _Consecutivo_W = Nothing
        _Fecha_W = Nothing
        _TipoAccion_W = Nothing
        _ProblemaReal_W = Nothing
        _TipoCausa_W = Nothing
        _ExplicacionCausa_W = Nothing
        _Correccion_W = Nothing
        _AccionCorrectivaPreventiva_W = Nothing
        _Empleado_W = Nothing
        _FechaEjecucion_W = Nothing
        _Observacion_W = Nothing
        _Eficaz_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
    End Class	

    ''' <summary>
    ''' Lazily built and shared per entity, in the same way as Where; FlushData sets it back to
    ''' Nothing so the next access starts with empty caches.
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

    ''' <summary>
    ''' Only defers to the base; no column defaults are assigned here, so a new row's columns start
    ''' with whatever the base provides.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew
		
    End Sub
	
    ''' <summary>
    ''' Both clause objects are dropped before the base flush so that the next Where or Aggregate
    ''' access builds new clauses with empty caches instead of handing back parameters tied to the
    ''' data being discarded.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing		
        MyBase.FlushData()
    End Sub
		
	
    ''' <summary>
    ''' Loads every row through the LoadAll stored procedure; no parameter list is built, so nothing
    ''' is sent besides the procedure name. The Boolean comes straight from LoadFromSql.
    ''' </summary>
    Public Function LoadAll() As Boolean
    
        Dim parameters As ListDictionary = Nothing
        
        ' The procedure name is the entity's SchemaStoredProcedure prefix followed by the fixed
        ' procedure name, wrapped in square brackets and run as CommandType.StoredProcedure.
        Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_AccionesPreventivasCorrectivasLoadAll]", parameters, CommandType.StoredProcedure)
        
    End Function

    ''' <summary>
    ''' Loads the single row whose Consecutivo equals the given key through the LoadByPrimaryKey
    ''' procedure; Overridable, so a subclass can change how the key lookup is performed.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(Consecutivo As Integer) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        ' The dictionary key is a freshly built SqlParameter named @Consecutivo of type Int, and
        ' the dictionary value is the key to send; for example, passing 15 sends @Consecutivo =
        ' 15.
        parameters.Add(_AccionesPreventivasCorrectivas.Parameters.Consecutivo, Consecutivo)

        Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_AccionesPreventivasCorrectivasLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function

    #Region "Parameters"
    ''' <summary>
    ''' Every property returns a new SqlParameter on each read. That matters because a SqlParameter
    ''' can belong to only one command's parameter collection at a time, so the insert, update,
    ''' delete and query paths each get their own instance.
    ''' </summary>
    Protected class Parameters 
        
        Public Shared ReadOnly Property Consecutivo As SqlParameter
            Get
                ' Size 0 is passed for Int and DateTime parameters, whose length is fixed by the
                ' type itself.
                Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fecha As SqlParameter
            Get
                Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoAccion As SqlParameter
            Get
                ' VarChar with size 4; for variable-length types SqlClient sends at most Size
                ' characters, so a longer TipoAccion value would be cut to its first 4 characters.
                Return New SqlParameter("@TipoAccion", SqlDbType.VarChar, 4)
            End Get
        End Property
        
        Public Shared ReadOnly Property ProblemaReal As SqlParameter
            Get
                ' The free-text columns ProblemaReal, ExplicacionCausa, Correccion,
                ' AccionCorrectivaPreventiva and Observacion are all sent as VarChar of at most
                ' 4000 characters.
                Return New SqlParameter("@ProblemaReal", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoCausa As SqlParameter
            Get
                Return New SqlParameter("@TipoCausa", SqlDbType.VarChar, 4)
            End Get
        End Property
        
        Public Shared ReadOnly Property ExplicacionCausa As SqlParameter
            Get
                Return New SqlParameter("@ExplicacionCausa", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property Correccion As SqlParameter
            Get
                Return New SqlParameter("@Correccion", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property AccionCorrectivaPreventiva As SqlParameter
            Get
                Return New SqlParameter("@AccionCorrectivaPreventiva", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property Empleado As SqlParameter
            Get
                ' Empleado is capped at 20 characters, so a 25-character value would reach the
                ' procedure as its first 20 characters.
                Return New SqlParameter("@Empleado", SqlDbType.VarChar, 20)
            End Get
        End Property
        
        Public Shared ReadOnly Property FechaEjecucion As SqlParameter
            Get
                Return New SqlParameter("@FechaEjecucion", SqlDbType.DateTime, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Observacion As SqlParameter
            Get
                Return New SqlParameter("@Observacion", SqlDbType.VarChar, 4000)
            End Get
        End Property
        
        Public Shared ReadOnly Property Eficaz As SqlParameter
            Get
                ' Eficaz travels as an Int, matching the Integer typed property and the integer
                ' string conversions used by s_Eficaz.
                Return New SqlParameter("@Eficaz", SqlDbType.Int, 0)
            End Get
        End Property
        
    End Class
    #End Region	

    #Region "ColumnNames"
    ''' <summary>
    ''' Database column names used by the typed properties, the where and aggregate parameters and
    ''' the commands' SourceColumn bindings; each currently has the same text as its PropertyNames
    ''' counterpart.
    ''' </summary>
    Public class ColumnNames
        
        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"
        Public Const TipoAccion As String = "TipoAccion"
        Public Const ProblemaReal As String = "ProblemaReal"
        Public Const TipoCausa As String = "TipoCausa"
        Public Const ExplicacionCausa As String = "ExplicacionCausa"
        Public Const Correccion As String = "Correccion"
        Public Const AccionCorrectivaPreventiva As String = "AccionCorrectivaPreventiva"
        Public Const Empleado As String = "Empleado"
        Public Const FechaEjecucion As String = "FechaEjecucion"
        Public Const Observacion As String = "Observacion"
        Public Const Eficaz As String = "Eficaz"

        ''' <summary>
        ''' Translates a column name to its property name through a shared table built on first
        ''' call. For example, ToPropertyName("Empleado") returns "Empleado", since both names are
        ''' identical here.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            ' The table is filled once per application domain and then reused by every later call,
            ' from any instance.
            If ht Is Nothing Then

                ht = new Hashtable
                
                ht(Consecutivo) = _AccionesPreventivasCorrectivas.PropertyNames.Consecutivo
                ht(Fecha) = _AccionesPreventivasCorrectivas.PropertyNames.Fecha
                ht(TipoAccion) = _AccionesPreventivasCorrectivas.PropertyNames.TipoAccion
                ht(ProblemaReal) = _AccionesPreventivasCorrectivas.PropertyNames.ProblemaReal
                ht(TipoCausa) = _AccionesPreventivasCorrectivas.PropertyNames.TipoCausa
                ht(ExplicacionCausa) = _AccionesPreventivasCorrectivas.PropertyNames.ExplicacionCausa
                ht(Correccion) = _AccionesPreventivasCorrectivas.PropertyNames.Correccion
                ht(AccionCorrectivaPreventiva) = _AccionesPreventivasCorrectivas.PropertyNames.AccionCorrectivaPreventiva
                ht(Empleado) = _AccionesPreventivasCorrectivas.PropertyNames.Empleado
                ht(FechaEjecucion) = _AccionesPreventivasCorrectivas.PropertyNames.FechaEjecucion
                ht(Observacion) = _AccionesPreventivasCorrectivas.PropertyNames.Observacion
                ht(Eficaz) = _AccionesPreventivasCorrectivas.PropertyNames.Eficaz

            End if
            
            ' A Hashtable indexer returns Nothing for a missing key, and the default Hashtable
            ' compares strings case-sensitively, so an unknown or differently cased name such as
            ' "empleado" yields Nothing instead of throwing.
            Return CType(ht(columnName), String)
            
        End Function

        ''' <summary>
        ''' Shared across all instances; it stays Nothing until the first ToPropertyName call fills
        ''' it.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing       
                
    End Class
    #End Region	
    
    #Region "PropertyNames"
    ''' <summary>
    ''' Names of the typed properties, the reverse side of ColumnNames; ToColumnName maps back using
    ''' a separate shared table.
    ''' </summary>
    Public class PropertyNames
        
        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"
        Public Const TipoAccion As String = "TipoAccion"
        Public Const ProblemaReal As String = "ProblemaReal"
        Public Const TipoCausa As String = "TipoCausa"
        Public Const ExplicacionCausa As String = "ExplicacionCausa"
        Public Const Correccion As String = "Correccion"
        Public Const AccionCorrectivaPreventiva As String = "AccionCorrectivaPreventiva"
        Public Const Empleado As String = "Empleado"
        Public Const FechaEjecucion As String = "FechaEjecucion"
        Public Const Observacion As String = "Observacion"
        Public Const Eficaz As String = "Eficaz"

        ''' <summary>
        ''' Mirror of ToPropertyName: for example, ToColumnName("FechaEjecucion") returns
        ''' "FechaEjecucion", and an unknown or differently cased name returns Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
                
                ht(Consecutivo) = _AccionesPreventivasCorrectivas.ColumnNames.Consecutivo
                ht(Fecha) = _AccionesPreventivasCorrectivas.ColumnNames.Fecha
                ht(TipoAccion) = _AccionesPreventivasCorrectivas.ColumnNames.TipoAccion
                ht(ProblemaReal) = _AccionesPreventivasCorrectivas.ColumnNames.ProblemaReal
                ht(TipoCausa) = _AccionesPreventivasCorrectivas.ColumnNames.TipoCausa
                ht(ExplicacionCausa) = _AccionesPreventivasCorrectivas.ColumnNames.ExplicacionCausa
                ht(Correccion) = _AccionesPreventivasCorrectivas.ColumnNames.Correccion
                ht(AccionCorrectivaPreventiva) = _AccionesPreventivasCorrectivas.ColumnNames.AccionCorrectivaPreventiva
                ht(Empleado) = _AccionesPreventivasCorrectivas.ColumnNames.Empleado
                ht(FechaEjecucion) = _AccionesPreventivasCorrectivas.ColumnNames.FechaEjecucion
                ht(Observacion) = _AccionesPreventivasCorrectivas.ColumnNames.Observacion
                ht(Eficaz) = _AccionesPreventivasCorrectivas.ColumnNames.Eficaz

            End if
            
            ' CType on a Nothing lookup result yields a Nothing string, so callers must handle
            ' Nothing for names outside the twelve listed.
            Return CType(ht(propertyName), String)
            
        End Function

        ''' <summary>
        ''' Separate from the table in ColumnNames, so the two directions are built independently,
        ''' each on its own first call.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing
               
    End Class
    #End Region	
    
    #Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ string properties, formed by prefixing each property name with "s_"; these
    ''' let code refer to the string views of the columns by name.
    ''' </summary>
    Public class StringPropertyNames
        
        Public Const Consecutivo As String = "s_Consecutivo"
        Public Const Fecha As String = "s_Fecha"
        Public Const TipoAccion As String = "s_TipoAccion"
        Public Const ProblemaReal As String = "s_ProblemaReal"
        Public Const TipoCausa As String = "s_TipoCausa"
        Public Const ExplicacionCausa As String = "s_ExplicacionCausa"
        Public Const Correccion As String = "s_Correccion"
        Public Const AccionCorrectivaPreventiva As String = "s_AccionCorrectivaPreventiva"
        Public Const Empleado As String = "s_Empleado"
        Public Const FechaEjecucion As String = "s_FechaEjecucion"
        Public Const Observacion As String = "s_Observacion"
        Public Const Eficaz As String = "s_Eficaz"

    End Class
    #End Region		
    
    #Region "Properties" 
        ''' <summary>
        ''' Reads and writes the Consecutivo column as an Integer through the base accessors; a null
        ''' column is handled only by the s_ properties, which test IsColumnNull first.
        ''' </summary>
        Public Overridable Property Consecutivo As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.Consecutivo)
            End Get
            Set(Value As Integer)
                MyBase.SetInteger(ColumnNames.Consecutivo, Value)
            End Set
        End Property
        
        ''' <summary>
        ''' The two date columns, Fecha and FechaEjecucion, use the base DateTime accessors and map
        ''' to DateTime SQL parameters.
        ''' </summary>
        Public Overridable Property Fecha As DateTime
            Get
                Return MyBase.GetDateTime(ColumnNames.Fecha)
            End Get
            Set(Value As DateTime)
                MyBase.SetDateTime(ColumnNames.Fecha, Value)
            End Set
        End Property
        
        ''' <summary>
        ''' Text columns go through GetString and SetString; their database length limits come only
        ''' from the Parameters sizes when saving, not from this property.
        ''' </summary>
        Public Overridable Property TipoAccion As String
            Get
                Return MyBase.GetString(ColumnNames.TipoAccion)
            End Get
            Set(Value As String)
                MyBase.SetString(ColumnNames.TipoAccion, Value)
            End Set
        End Property
        
        Public Overridable Property ProblemaReal As String
            Get
                Return MyBase.GetString(ColumnNames.ProblemaReal)
            End Get
            Set(Value As String)
                MyBase.SetString(ColumnNames.ProblemaReal, Value)
            End Set
        End Property
        
        Public Overridable Property TipoCausa As String
            Get
                Return MyBase.GetString(ColumnNames.TipoCausa)
            End Get
            Set(Value As String)
                MyBase.SetString(ColumnNames.TipoCausa, Value)
            End Set
        End Property
        
        Public Overridable Property ExplicacionCausa As String
            Get
                Return MyBase.GetString(ColumnNames.ExplicacionCausa)
            End Get
            Set(Value As String)
                MyBase.SetString(ColumnNames.ExplicacionCausa, Value)
            End Set
        End Property
        
        Public Overridable Property Correccion As String
            Get
                Return MyBase.GetString(ColumnNames.Correccion)
            End Get
            Set(Value As String)
                MyBase.SetString(ColumnNames.Correccion, Value)
            End Set
        End Property
        
        Public Overridable Property AccionCorrectivaPreventiva As String
            Get
                Return MyBase.GetString(ColumnNames.AccionCorrectivaPreventiva)
            End Get
            Set(Value As String)
                MyBase.SetString(ColumnNames.AccionCorrectivaPreventiva, Value)
            End Set
        End Property
        
        Public Overridable Property Empleado As String
            Get
                Return MyBase.GetString(ColumnNames.Empleado)
            End Get
            Set(Value As String)
                MyBase.SetString(ColumnNames.Empleado, Value)
            End Set
        End Property
        
        Public Overridable Property FechaEjecucion As DateTime
            Get
                Return MyBase.GetDateTime(ColumnNames.FechaEjecucion)
            End Get
            Set(Value As DateTime)
                MyBase.SetDateTime(ColumnNames.FechaEjecucion, Value)
            End Set
        End Property
        
        Public Overridable Property Observacion As String
            Get
                Return MyBase.GetString(ColumnNames.Observacion)
            End Get
            Set(Value As String)
                MyBase.SetString(ColumnNames.Observacion, Value)
            End Set
        End Property
        
        ''' <summary>
        ''' Integer column read and written through the base integer accessors, like Consecutivo.
        ''' </summary>
        Public Overridable Property Eficaz As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.Eficaz)
            End Get
            Set(Value As Integer)
                MyBase.SetInteger(ColumnNames.Eficaz, Value)
            End Set
        End Property
        
    #End Region  
    
    #Region "String Properties"

        ''' <summary>
        ''' String view of Consecutivo: a null column reads as String.Empty, otherwise the base
        ''' formats the integer as text. Because null and empty both appear as "", the two cannot be
        ''' told apart through this property.
        ''' </summary>
        Public Overridable Property s_Consecutivo As String
            Get
                If MyBase.IsColumnNull(ColumnNames.Consecutivo) Then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
                End If
            End Get
            Set(Value As String)
                ' In Visual Basic, comparing a string with = treats Nothing as equal to
                ' String.Empty, so both "" and Nothing set the column to null.
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.Consecutivo)
                Else
                    ' The value returned by SetIntegerAsString is assigned through the typed
                    ' Consecutivo property, so any override of Consecutivo in a subclass also sees
                    ' writes made through this string property.
                    Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null handling for a date: a null Fecha reads as "", and writing "" or Nothing sets
        ''' the column to null instead of storing a date.
        ''' </summary>
        Public Overridable Property s_Fecha As String
            Get
                If MyBase.IsColumnNull(ColumnNames.Fecha) Then
                    Return String.Empty
                Else
                    Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
                End If
            End Get
            Set(Value As String)
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.Fecha)
                Else
                    ' The date text goes through SetDateTimeAsString, and its result is assigned
                    ' via the typed Fecha property so overrides still apply.
                    Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Even for a text column the write goes through SetStringAsString and then the typed
        ''' TipoAccion setter, so an empty string cannot be stored here; it always becomes a null
        ''' column.
        ''' </summary>
        Public Overridable Property s_TipoAccion As String
            Get
                If MyBase.IsColumnNull(ColumnNames.TipoAccion) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.TipoAccion)
                End If
            End Get
            Set(Value As String)
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.TipoAccion)
                Else
                    Me.TipoAccion = MyBase.SetStringAsString(ColumnNames.TipoAccion, value)
                End If
            End Set
        End Property

        Public Overridable Property s_ProblemaReal As String
            Get
                If MyBase.IsColumnNull(ColumnNames.ProblemaReal) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.ProblemaReal)
                End If
            End Get
            Set(Value As String)
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.ProblemaReal)
                Else
                    Me.ProblemaReal = MyBase.SetStringAsString(ColumnNames.ProblemaReal, value)
                End If
            End Set
        End Property

        Public Overridable Property s_TipoCausa As String
            Get
                If MyBase.IsColumnNull(ColumnNames.TipoCausa) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.TipoCausa)
                End If
            End Get
            Set(Value As String)
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.TipoCausa)
                Else
                    Me.TipoCausa = MyBase.SetStringAsString(ColumnNames.TipoCausa, value)
                End If
            End Set
        End Property

        Public Overridable Property s_ExplicacionCausa As String
            Get
                If MyBase.IsColumnNull(ColumnNames.ExplicacionCausa) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.ExplicacionCausa)
                End If
            End Get
            Set(Value As String)
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.ExplicacionCausa)
                Else
                    Me.ExplicacionCausa = MyBase.SetStringAsString(ColumnNames.ExplicacionCausa, value)
                End If
            End Set
        End Property

        Public Overridable Property s_Correccion As String
            Get
                If MyBase.IsColumnNull(ColumnNames.Correccion) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Correccion)
                End If
            End Get
            Set(Value As String)
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.Correccion)
                Else
                    Me.Correccion = MyBase.SetStringAsString(ColumnNames.Correccion, value)
                End If
            End Set
        End Property

        Public Overridable Property s_AccionCorrectivaPreventiva As String
            Get
                If MyBase.IsColumnNull(ColumnNames.AccionCorrectivaPreventiva) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.AccionCorrectivaPreventiva)
                End If
            End Get
            Set(Value As String)
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.AccionCorrectivaPreventiva)
                Else
                    Me.AccionCorrectivaPreventiva = MyBase.SetStringAsString(ColumnNames.AccionCorrectivaPreventiva, value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Empleado follows the text pattern: reading a null column gives "", and writing "" or
        ''' Nothing stores null.
        ''' </summary>
        Public Overridable Property s_Empleado As String
            Get
                If MyBase.IsColumnNull(ColumnNames.Empleado) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Empleado)
                End If
            End Get
            Set(Value As String)
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.Empleado)
                Else
                    Me.Empleado = MyBase.SetStringAsString(ColumnNames.Empleado, value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' FechaEjecucion behaves like s_Fecha: a null column reads as "", and "" or Nothing clears
        ''' the column to null.
        ''' </summary>
        Public Overridable Property s_FechaEjecucion As String
            Get
                If MyBase.IsColumnNull(ColumnNames.FechaEjecucion) Then
                    Return String.Empty
                Else
                    Return MyBase.GetDateTimeAsString(ColumnNames.FechaEjecucion)
                End If
            End Get
            Set(Value As String)
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.FechaEjecucion)
                Else
                    Me.FechaEjecucion = MyBase.SetDateTimeAsString(ColumnNames.FechaEjecucion, value)
                End If
            End Set
        End Property

        Public Overridable Property s_Observacion As String
            Get
                If MyBase.IsColumnNull(ColumnNames.Observacion) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Observacion)
                End If
            End Get
            Set(Value As String)
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.Observacion)
                Else
                    Me.Observacion = MyBase.SetStringAsString(ColumnNames.Observacion, value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer view of Eficaz; for example, writing "" leaves the column null, and reading it
        ''' back then gives "", not "0".
        ''' </summary>
        Public Overridable Property s_Eficaz As String
            Get
                If MyBase.IsColumnNull(ColumnNames.Eficaz) Then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.Eficaz)
                End If
            End Get
            Set(Value As String)
                If String.Empty = value Then
                    MyBase.SetColumnNull(ColumnNames.Eficaz)
                Else
                    Me.Eficaz = MyBase.SetIntegerAsString(ColumnNames.Eficaz, value)
                End If
            End Set
        End Property


    #End Region

	''' <summary>
	''' Builds the insert command for the InsertCommand path; all twelve columns are bound as
	''' inputs, and then the key parameter alone is switched to output.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_AccionesPreventivasCorrectivasInsert]"
		
		' Parameters are added by name and bound to row columns by SourceColumn; with
		' CommandType.StoredProcedure SqlClient matches them to the procedure's parameters by
		' name, so their order here does not matter.
		CreateParameters(cmd)
		
		Dim p as SqlParameter
		' A temporary SqlParameter is built only to read its name, @Consecutivo, which is then
		' used to find the instance CreateParameters already added to this command.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		' As an output parameter bound to SourceColumn Consecutivo, the value the insert procedure
		' returns can be written back into the new row's Consecutivo column after the insert.
		p.Direction = ParameterDirection.Output
		
		Return cmd
	
	End Function
	
	''' <summary>
	''' The update command sends the current value of every column, the key included, as an input
	''' parameter; the procedure decides which row to change from those values.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_AccionesPreventivasCorrectivasUpdate]"
		
		CreateParameters(cmd)
		
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Delete needs only the key, so only Consecutivo is bound instead of calling CreateParameters.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_AccionesPreventivasCorrectivasDelete]"
		
		Dim p As SqlParameter
		' A fresh parameter from the Parameters class is added, since a parameter instance cannot
		' be shared with the insert or update command.
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one input parameter per column to the given command, each bound by SourceColumn to the
	''' column of the same name; it is used by both the insert and the update command.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.Consecutivo)
        p.SourceColumn = ColumnNames.Consecutivo
        ' DataRowVersion.Current makes each parameter take the row's edited value, not the value
        ' it had when loaded.
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Fecha)
        p.SourceColumn = ColumnNames.Fecha
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TipoAccion)
        p.SourceColumn = ColumnNames.TipoAccion
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ProblemaReal)
        p.SourceColumn = ColumnNames.ProblemaReal
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TipoCausa)
        p.SourceColumn = ColumnNames.TipoCausa
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ExplicacionCausa)
        p.SourceColumn = ColumnNames.ExplicacionCausa
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Correccion)
        p.SourceColumn = ColumnNames.Correccion
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.AccionCorrectivaPreventiva)
        p.SourceColumn = ColumnNames.AccionCorrectivaPreventiva
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Empleado)
        p.SourceColumn = ColumnNames.Empleado
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.FechaEjecucion)
        p.SourceColumn = ColumnNames.FechaEjecucion
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Observacion)
        p.SourceColumn = ColumnNames.Observacion
        p.SourceVersion = DataRowVersion.Current

        ' Last of the twelve bindings; a new column needs a matching Parameters entry, a
        ' ColumnNames constant and a binding here, or the insert and update procedures will not
        ' receive it.
        p = cmd.Parameters.Add(Parameters.Eficaz)
        p.SourceColumn = ColumnNames.Eficaz
        p.SourceVersion = DataRowVersion.Current

	End Sub	
	
End Class
