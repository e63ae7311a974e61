' Maps the TBLDETALLESFACTURASN table onto an entity built on the dOOdads SqlClientEntity base. It
' provides typed and text accessors for its 25 columns, builders for filter and aggregate
' parameters, and the SqlCommand objects used to load, insert, update and delete rows through
' stored procedures. Values flow from the procedures into the base class's row storage, are read
' and written by column-name constants, and flow back out through command parameters bound to
' those same columns. The Where and Aggregate builders are created lazily, cache one parameter per
' column, and register every parameter they create with the entity's Query object. FlushData drops
' both builders, so the next access starts from empty caches.
Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Being MustInherit, the class cannot be created directly, so a derived class supplies the
''' instance. Every typed and string property is Overridable, so that class can also replace a
''' single column accessor while keeping the command and filter plumbing defined here.
''' </summary>
Public MustInherit Class _TBLDETALLESFACTURASN
    Inherits SqlClientEntity

    ''' <summary>
    ''' Writes the table name into both base properties at construction, so they hold it before any
    ''' load or command built by the base class can run.
    ''' </summary>
    Public Sub New()
        ' Both assignments use the same literal; renaming the table means changing both, plus the
        ' procedure names used by the load and command methods.
        Me.QuerySource = "TBLDETALLESFACTURASN"
        Me.MappingName = "TBLDETALLESFACTURASN"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds at most one filter parameter per column for a single entity. Each column property asks
    ''' the tear-off factory only on its first read and afterwards returns the same WhereParameter,
    ''' so two reads of Where.NUMERO give one object and register one condition. The only state
    ''' shared with the rest of the class is the entity reference, whose Query collects every
    ''' parameter the tear-off creates.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Unlike the cached properties of WhereClause, each property here creates and registers a
        ''' brand-new WhereParameter on every read, so reading TearOff.VALOR twice puts two separate
        ''' conditions on VALOR into the query. It reaches the entity through the owning clause's
        ''' private _entity field, which a nested class is allowed to read.
        ''' </summary>
        Public class TearOffWhereParameter

            ''' <summary>
            ''' Stores only a reference to the owning clause; the entity is looked up through that
            ''' clause on each property read, not captured here.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
            ''' <summary>
            ''' The column comes from ColumnNames, the SQL type and size from a fresh SqlParameter
            ''' out of Parameters, and Equal is the operand the condition starts with.
            ''' </summary>
            Public ReadOnly Property ID() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ID, Parameters.ID, WhereParameter.Operand.Equal)
                    ' Registration happens inside the getter, so just reading this property
                    ' changes the entity's query; a debugger watch or a stray read adds a
                    ' condition as well.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Same create-and-register steps as ID; the SqlParameter attached here carries the
            ''' fixed-length Char(12) definition from Parameters.NUMERO.
            ''' </summary>
            Public ReadOnly Property NUMERO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Filter on REFERENCIA, typed as VarChar(20) by its Parameters entry.
            ''' </summary>
            Public ReadOnly Property REFERENCIA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' DESCRIPCION and DESCRIPCIONDOS both get VarChar(78) parameters, so filters on either
            ''' are typed the same way.
            ''' </summary>
            Public ReadOnly Property DESCRIPCION() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' A second read of this property yields an independent parameter, which is how one
            ''' Decimal column such as VALOR can appear in two conditions, each with its own value.
            ''' </summary>
            Public ReadOnly Property VALOR() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' CANTIDAD is a Decimal column, so the parameter built here is typed Decimal with no
            ''' precision or scale set.
            ''' </summary>
            Public ReadOnly Property CANTIDAD() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DESCUENTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TARIFAIVA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' NUMEROREMISION is VarChar(12), whereas NUMERO is Char(12); the two filters differ in
            ''' parameter type though the length is the same.
            ''' </summary>
            Public ReadOnly Property NUMEROREMISION() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMEROREMISION, Parameters.NUMEROREMISION, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ENSAMBLADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DETALLEENSAMBLADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DETALLEENSAMBLADO, Parameters.DETALLEENSAMBLADO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' ANULADO is an Int column, so a filter built here is compared against an integer
            ''' value typed by Parameters.ANULADO.
            ''' </summary>
            Public ReadOnly Property ANULADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NUMEROPEDIDO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMEROPEDIDO, Parameters.NUMEROPEDIDO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CCOSTOS() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property SERIE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.SERIE, Parameters.SERIE, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' DOLARES is another Decimal column; its filter parameter is built the same way as
            ''' VALOR's.
            ''' </summary>
            Public ReadOnly Property DOLARES() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DOLARES, Parameters.DOLARES, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CODIGOPROD() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGOPROD, Parameters.CODIGOPROD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PLANPROD() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PLANPROD, Parameters.PLANPROD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DESCRIPCIONDOS() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCIONDOS, Parameters.DESCRIPCIONDOS, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Although its name resembles ID, IDENSAMBLADO is filtered as VarChar(20), matching
            ''' its String property, so the comparison is on text, not on an integer.
            ''' </summary>
            Public ReadOnly Property IDENSAMBLADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.IDENSAMBLADO, Parameters.IDENSAMBLADO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property COSTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.COSTO, Parameters.COSTO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' GRUPO uses a Char(20) parameter, one of the four fixed-length Char columns along
            ''' with NUMERO, CODIGO and ORDENDECOMPRA.
            ''' </summary>
            Public ReadOnly Property GRUPO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.GRUPO, Parameters.GRUPO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CODIGO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Last of the 25 tear-off filters; ORDENDECOMPRA is typed Char(20) by its Parameters
            ''' entry.
            ''' </summary>
            Public ReadOnly Property ORDENDECOMPRA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ORDENDECOMPRA, Parameters.ORDENDECOMPRA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' The owning WhereClause, set once in the constructor; every property goes through it
            ''' to reach the entity's Query.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' First read delegates to TearOff.ID, which registers the parameter with the query; later
        ''' reads return the cached object without registering again, until WhereClauseReset clears
        ''' the slot.
        ''' </summary>
        Public ReadOnly Property ID() As WhereParameter 
            Get
                ' Nothing means no ID condition has been requested since this clause was built or
                ' last reset.
                If _ID_W Is Nothing Then
                    _ID_W = TearOff.ID
                End If
                Return _ID_W
            End Get
        End Property

        ''' <summary>
        ''' Cached counterpart of TearOff.NUMERO: one registered parameter per clause instance for
        ''' this column.
        ''' </summary>
        Public ReadOnly Property NUMERO() As WhereParameter 
            Get
                If _NUMERO_W Is Nothing Then
                    _NUMERO_W = TearOff.NUMERO
                End If
                Return _NUMERO_W
            End Get
        End Property

        Public ReadOnly Property REFERENCIA() As WhereParameter 
            Get
                If _REFERENCIA_W Is Nothing Then
                    _REFERENCIA_W = TearOff.REFERENCIA
                End If
                Return _REFERENCIA_W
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

        ''' <summary>
        ''' This property keeps returning the VALOR parameter created first until a reset; use
        ''' TearOff.VALOR when a second, independent condition on VALOR is needed.
        ''' </summary>
        Public ReadOnly Property VALOR() As WhereParameter 
            Get
                If _VALOR_W Is Nothing Then
                    _VALOR_W = TearOff.VALOR
                End If
                Return _VALOR_W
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

        Public ReadOnly Property DESCUENTO() As WhereParameter 
            Get
                If _DESCUENTO_W Is Nothing Then
                    _DESCUENTO_W = TearOff.DESCUENTO
                End If
                Return _DESCUENTO_W
            End Get
        End Property

        ''' <summary>
        ''' TARIFAIVA is a Decimal column; the cached parameter carries the Decimal type from
        ''' Parameters.TARIFAIVA.
        ''' </summary>
        Public ReadOnly Property TARIFAIVA() As WhereParameter 
            Get
                If _TARIFAIVA_W Is Nothing Then
                    _TARIFAIVA_W = TearOff.TARIFAIVA
                End If
                Return _TARIFAIVA_W
            End Get
        End Property

        Public ReadOnly Property NUMEROREMISION() As WhereParameter 
            Get
                If _NUMEROREMISION_W Is Nothing Then
                    _NUMEROREMISION_W = TearOff.NUMEROREMISION
                End If
                Return _NUMEROREMISION_W
            End Get
        End Property

        Public ReadOnly Property ENSAMBLADO() As WhereParameter 
            Get
                If _ENSAMBLADO_W Is Nothing Then
                    _ENSAMBLADO_W = TearOff.ENSAMBLADO
                End If
                Return _ENSAMBLADO_W
            End Get
        End Property

        Public ReadOnly Property DETALLEENSAMBLADO() As WhereParameter 
            Get
                If _DETALLEENSAMBLADO_W Is Nothing Then
                    _DETALLEENSAMBLADO_W = TearOff.DETALLEENSAMBLADO
                End If
                Return _DETALLEENSAMBLADO_W
            End Get
        End Property

        ''' <summary>
        ''' Cached ANULADO filter; since the column is an Int, the value assigned to this parameter
        ''' is compared as an integer.
        ''' </summary>
        Public ReadOnly Property ANULADO() As WhereParameter 
            Get
                If _ANULADO_W Is Nothing Then
                    _ANULADO_W = TearOff.ANULADO
                End If
                Return _ANULADO_W
            End Get
        End Property

        Public ReadOnly Property NUMEROPEDIDO() As WhereParameter 
            Get
                If _NUMEROPEDIDO_W Is Nothing Then
                    _NUMEROPEDIDO_W = TearOff.NUMEROPEDIDO
                End If
                Return _NUMEROPEDIDO_W
            End Get
        End Property

        Public ReadOnly Property CCOSTOS() As WhereParameter 
            Get
                If _CCOSTOS_W Is Nothing Then
                    _CCOSTOS_W = TearOff.CCOSTOS
                End If
                Return _CCOSTOS_W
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

        Public ReadOnly Property SERIE() As WhereParameter 
            Get
                If _SERIE_W Is Nothing Then
                    _SERIE_W = TearOff.SERIE
                End If
                Return _SERIE_W
            End Get
        End Property

        Public ReadOnly Property DOLARES() As WhereParameter 
            Get
                If _DOLARES_W Is Nothing Then
                    _DOLARES_W = TearOff.DOLARES
                End If
                Return _DOLARES_W
            End Get
        End Property

        Public ReadOnly Property CODIGOPROD() As WhereParameter 
            Get
                If _CODIGOPROD_W Is Nothing Then
                    _CODIGOPROD_W = TearOff.CODIGOPROD
                End If
                Return _CODIGOPROD_W
            End Get
        End Property

        Public ReadOnly Property PLANPROD() As WhereParameter 
            Get
                If _PLANPROD_W Is Nothing Then
                    _PLANPROD_W = TearOff.PLANPROD
                End If
                Return _PLANPROD_W
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONDOS() As WhereParameter 
            Get
                If _DESCRIPCIONDOS_W Is Nothing Then
                    _DESCRIPCIONDOS_W = TearOff.DESCRIPCIONDOS
                End If
                Return _DESCRIPCIONDOS_W
            End Get
        End Property

        ''' <summary>
        ''' Cached filter on the text column IDENSAMBLADO; not related to the integer ID filter
        ''' above apart from the name.
        ''' </summary>
        Public ReadOnly Property IDENSAMBLADO() As WhereParameter 
            Get
                If _IDENSAMBLADO_W Is Nothing Then
                    _IDENSAMBLADO_W = TearOff.IDENSAMBLADO
                End If
                Return _IDENSAMBLADO_W
            End Get
        End Property

        Public ReadOnly Property COSTO() As WhereParameter 
            Get
                If _COSTO_W Is Nothing Then
                    _COSTO_W = TearOff.COSTO
                End If
                Return _COSTO_W
            End Get
        End Property

        Public ReadOnly Property GRUPO() As WhereParameter 
            Get
                If _GRUPO_W Is Nothing Then
                    _GRUPO_W = TearOff.GRUPO
                End If
                Return _GRUPO_W
            End Get
        End Property

        Public ReadOnly Property CODIGO() As WhereParameter 
            Get
                If _CODIGO_W Is Nothing Then
                    _CODIGO_W = TearOff.CODIGO
                End If
                Return _CODIGO_W
            End Get
        End Property

        ''' <summary>
        ''' Last cached filter; like the other 24, it is created through the tear-off on first read
        ''' only.
        ''' </summary>
        Public ReadOnly Property ORDENDECOMPRA() As WhereParameter 
            Get
                If _ORDENDECOMPRA_W Is Nothing Then
                    _ORDENDECOMPRA_W = TearOff.ORDENDECOMPRA
                End If
                Return _ORDENDECOMPRA_W
            End Get
        End Property

        ''' <summary>
        ''' Cache slots, one per column, each Nothing until its property is first read;
        ''' WhereClauseReset returns every slot to Nothing.
        ''' </summary>
        Private _ID_W As WhereParameter = Nothing
        Private _NUMERO_W As WhereParameter = Nothing
        Private _REFERENCIA_W As WhereParameter = Nothing
        Private _DESCRIPCION_W As WhereParameter = Nothing
        Private _VALOR_W As WhereParameter = Nothing
        Private _CANTIDAD_W As WhereParameter = Nothing
        Private _DESCUENTO_W As WhereParameter = Nothing
        Private _TARIFAIVA_W As WhereParameter = Nothing
        Private _NUMEROREMISION_W As WhereParameter = Nothing
        Private _ENSAMBLADO_W As WhereParameter = Nothing
        Private _DETALLEENSAMBLADO_W As WhereParameter = Nothing
        Private _ANULADO_W As WhereParameter = Nothing
        Private _NUMEROPEDIDO_W As WhereParameter = Nothing
        Private _CCOSTOS_W As WhereParameter = Nothing
        Private _UNIDADMEDIDA_W As WhereParameter = Nothing
        Private _SERIE_W As WhereParameter = Nothing
        Private _DOLARES_W As WhereParameter = Nothing
        Private _CODIGOPROD_W As WhereParameter = Nothing
        Private _PLANPROD_W As WhereParameter = Nothing
        Private _DESCRIPCIONDOS_W As WhereParameter = Nothing
        Private _IDENSAMBLADO_W As WhereParameter = Nothing
        Private _COSTO_W As WhereParameter = Nothing
        Private _GRUPO_W As WhereParameter = Nothing
        Private _CODIGO_W As WhereParameter = Nothing
        Private _ORDENDECOMPRA_W As WhereParameter = Nothing

        ''' <summary>
        ''' Returns the clause to its unused state. All 25 cache slots are cleared first and then
        ''' the entity's query is told to flush its where parameters, so afterwards a read such as
        ''' Where.ID builds and registers a new parameter instead of handing back one registered
        ''' before the flush.
        ''' </summary>
        Public Sub WhereClauseReset()

        ' Clearing only the cache, without the flush below, would leave earlier conditions in the
        ' query while the properties start creating new ones.
        _ID_W = Nothing
        _NUMERO_W = Nothing
        _REFERENCIA_W = Nothing
        _DESCRIPCION_W = Nothing
        _VALOR_W = Nothing
        _CANTIDAD_W = Nothing
        _DESCUENTO_W = Nothing
        _TARIFAIVA_W = Nothing
        _NUMEROREMISION_W = Nothing
        _ENSAMBLADO_W = Nothing
        _DETALLEENSAMBLADO_W = Nothing
        _ANULADO_W = Nothing
        _NUMEROPEDIDO_W = Nothing
        _CCOSTOS_W = Nothing
        _UNIDADMEDIDA_W = Nothing
        _SERIE_W = Nothing
        _DOLARES_W = Nothing
        _CODIGOPROD_W = Nothing
        _PLANPROD_W = Nothing
        _DESCRIPCIONDOS_W = Nothing
        _IDENSAMBLADO_W = Nothing
        _COSTO_W = Nothing
        _GRUPO_W = Nothing
        _CODIGO_W = Nothing
        _ORDENDECOMPRA_W = Nothing
            ' The flush is issued on the entity's Query, the same object every tear-off registers
            ' with, so this call, not the slot clearing, is what touches the query.
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' The entity passed here is the one whose Query receives every parameter; the Where
        ''' property passes Me, tying the clause to one entity instance.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Creates the tear-off on first use and then reuses it; the tear-off holds only the clause
        ''' reference, so one instance per clause is enough.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property


        ''' <summary>
        ''' Filled lazily by TearOff and left alone by WhereClauseReset; the tear-off keeps no
        ''' per-column state that a reset would need to clear.
        ''' </summary>
        Private _tearOff as TearOffWhereParameter = nothing
    ''' <summary>
    ''' The owning entity; private to WhereClause but read by the nested tear-off class through
    ''' _clause._entity.
    ''' </summary>
    Private _entity As BusinessEntity

    End Class	

    ''' <summary>
    ''' Builds the clause on first access with Me as its entity and returns that instance
    ''' thereafter. FlushData sets the backing field to Nothing, so the next read after a flush
    ''' builds a new clause with empty caches.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If

            Return _whereClause
        End Get
    End Property
	
    ''' <summary>
    ''' Backing field for Where; at class level a Dim declaration is Private.
    ''' </summary>
    Dim _whereClause As WhereClause = nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate parameters. Cached per-column properties sit over a
    ''' tear-off factory, and every parameter is registered with the entity's Query through
    ''' AddAggregateParameter rather than as a filter condition.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Creates a new AggregateParameter on every property read and adds it to the query at
        ''' once; reading TearOff.COSTO twice yields two aggregate entries on COSTO, which the
        ''' cached properties of AggregateClause would not.
        ''' </summary>
        Public class TearOffAggregateParameter

            ''' <summary>
            ''' Keeps only the owning clause; the entity is reached through that clause's _entity on
            ''' each read.
            ''' </summary>
            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
		
        ''' <summary>
        ''' The local is named where but holds an AggregateParameter; unlike the filter tear-off, no
        ''' operand is passed to its constructor.
        ''' </summary>
        Public ReadOnly Property ID() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ID, Parameters.ID)
                ' As with filters, the getter itself registers the parameter, so any read,
                ' including one by a debugger, changes the query's aggregate list.
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property NUMERO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property REFERENCIA() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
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

        ''' <summary>
        ''' Aggregate on the Decimal column VALOR, typed by the fresh SqlParameter from
        ''' Parameters.VALOR.
        ''' </summary>
        Public ReadOnly Property VALOR() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        ''' <summary>
        ''' CANTIDAD is Decimal as well, so an aggregate on it is typed the same way as VALOR's.
        ''' </summary>
        Public ReadOnly Property CANTIDAD() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property DESCUENTO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property TARIFAIVA() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property NUMEROREMISION() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMEROREMISION, Parameters.NUMEROREMISION)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property ENSAMBLADO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property DETALLEENSAMBLADO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DETALLEENSAMBLADO, Parameters.DETALLEENSAMBLADO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        ''' <summary>
        ''' ANULADO is an Int column; its aggregate parameter carries the Int type.
        ''' </summary>
        Public ReadOnly Property ANULADO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property NUMEROPEDIDO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMEROPEDIDO, Parameters.NUMEROPEDIDO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property CCOSTOS() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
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

        Public ReadOnly Property SERIE() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SERIE, Parameters.SERIE)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        ''' <summary>
        ''' DOLARES, like VALOR, COSTO and the other Decimal columns, gets a Decimal parameter with
        ''' size 0.
        ''' </summary>
        Public ReadOnly Property DOLARES() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOLARES, Parameters.DOLARES)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property CODIGOPROD() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGOPROD, Parameters.CODIGOPROD)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property PLANPROD() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PLANPROD, Parameters.PLANPROD)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONDOS() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCRIPCIONDOS, Parameters.DESCRIPCIONDOS)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        ''' <summary>
        ''' IDENSAMBLADO is a VarChar(20) text column, so an aggregate here works on text values,
        ''' not integers.
        ''' </summary>
        Public ReadOnly Property IDENSAMBLADO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.IDENSAMBLADO, Parameters.IDENSAMBLADO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property COSTO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COSTO, Parameters.COSTO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property GRUPO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.GRUPO, Parameters.GRUPO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property CODIGO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        ''' <summary>
        ''' Last tear-off aggregate; ORDENDECOMPRA carries the Char(20) definition.
        ''' </summary>
        Public ReadOnly Property ORDENDECOMPRA() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ORDENDECOMPRA, Parameters.ORDENDECOMPRA)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


            ''' <summary>
            ''' The owning AggregateClause, set in the constructor and used by each property to
            ''' reach the entity's Query.
            ''' </summary>
            Private _clause as AggregateClause
        End Class
#End Region	

        ''' <summary>
        ''' Cached aggregate for ID: registered once through TearOff.ID on first read, then reused
        ''' until AggregateClauseReset clears the slot.
        ''' </summary>
        Public ReadOnly Property ID() As AggregateParameter 
            Get
                If _ID_W Is Nothing Then
                    _ID_W = TearOff.ID
                End If
                Return _ID_W
            End Get
        End Property

        Public ReadOnly Property NUMERO() As AggregateParameter 
            Get
                If _NUMERO_W Is Nothing Then
                    _NUMERO_W = TearOff.NUMERO
                End If
                Return _NUMERO_W
            End Get
        End Property

        Public ReadOnly Property REFERENCIA() As AggregateParameter 
            Get
                If _REFERENCIA_W Is Nothing Then
                    _REFERENCIA_W = TearOff.REFERENCIA
                End If
                Return _REFERENCIA_W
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

        ''' <summary>
        ''' Returns the first VALOR aggregate created since construction or the last reset;
        ''' TearOff.VALOR is the way to get a second one.
        ''' </summary>
        Public ReadOnly Property VALOR() As AggregateParameter 
            Get
                If _VALOR_W Is Nothing Then
                    _VALOR_W = TearOff.VALOR
                End If
                Return _VALOR_W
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

        Public ReadOnly Property DESCUENTO() As AggregateParameter 
            Get
                If _DESCUENTO_W Is Nothing Then
                    _DESCUENTO_W = TearOff.DESCUENTO
                End If
                Return _DESCUENTO_W
            End Get
        End Property

        Public ReadOnly Property TARIFAIVA() As AggregateParameter 
            Get
                If _TARIFAIVA_W Is Nothing Then
                    _TARIFAIVA_W = TearOff.TARIFAIVA
                End If
                Return _TARIFAIVA_W
            End Get
        End Property

        Public ReadOnly Property NUMEROREMISION() As AggregateParameter 
            Get
                If _NUMEROREMISION_W Is Nothing Then
                    _NUMEROREMISION_W = TearOff.NUMEROREMISION
                End If
                Return _NUMEROREMISION_W
            End Get
        End Property

        Public ReadOnly Property ENSAMBLADO() As AggregateParameter 
            Get
                If _ENSAMBLADO_W Is Nothing Then
                    _ENSAMBLADO_W = TearOff.ENSAMBLADO
                End If
                Return _ENSAMBLADO_W
            End Get
        End Property

        Public ReadOnly Property DETALLEENSAMBLADO() As AggregateParameter 
            Get
                If _DETALLEENSAMBLADO_W Is Nothing Then
                    _DETALLEENSAMBLADO_W = TearOff.DETALLEENSAMBLADO
                End If
                Return _DETALLEENSAMBLADO_W
            End Get
        End Property

        Public ReadOnly Property ANULADO() As AggregateParameter 
            Get
                If _ANULADO_W Is Nothing Then
                    _ANULADO_W = TearOff.ANULADO
                End If
                Return _ANULADO_W
            End Get
        End Property

        Public ReadOnly Property NUMEROPEDIDO() As AggregateParameter 
            Get
                If _NUMEROPEDIDO_W Is Nothing Then
                    _NUMEROPEDIDO_W = TearOff.NUMEROPEDIDO
                End If
                Return _NUMEROPEDIDO_W
            End Get
        End Property

        Public ReadOnly Property CCOSTOS() As AggregateParameter 
            Get
                If _CCOSTOS_W Is Nothing Then
                    _CCOSTOS_W = TearOff.CCOSTOS
                End If
                Return _CCOSTOS_W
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

        Public ReadOnly Property SERIE() As AggregateParameter 
            Get
                If _SERIE_W Is Nothing Then
                    _SERIE_W = TearOff.SERIE
                End If
                Return _SERIE_W
            End Get
        End Property

        Public ReadOnly Property DOLARES() As AggregateParameter 
            Get
                If _DOLARES_W Is Nothing Then
                    _DOLARES_W = TearOff.DOLARES
                End If
                Return _DOLARES_W
            End Get
        End Property

        Public ReadOnly Property CODIGOPROD() As AggregateParameter 
            Get
                If _CODIGOPROD_W Is Nothing Then
                    _CODIGOPROD_W = TearOff.CODIGOPROD
                End If
                Return _CODIGOPROD_W
            End Get
        End Property

        Public ReadOnly Property PLANPROD() As AggregateParameter 
            Get
                If _PLANPROD_W Is Nothing Then
                    _PLANPROD_W = TearOff.PLANPROD
                End If
                Return _PLANPROD_W
            End Get
        End Property

        Public ReadOnly Property DESCRIPCIONDOS() As AggregateParameter 
            Get
                If _DESCRIPCIONDOS_W Is Nothing Then
                    _DESCRIPCIONDOS_W = TearOff.DESCRIPCIONDOS
                End If
                Return _DESCRIPCIONDOS_W
            End Get
        End Property

        Public ReadOnly Property IDENSAMBLADO() As AggregateParameter 
            Get
                If _IDENSAMBLADO_W Is Nothing Then
                    _IDENSAMBLADO_W = TearOff.IDENSAMBLADO
                End If
                Return _IDENSAMBLADO_W
            End Get
        End Property

        ''' <summary>
        ''' Cached aggregate on the Decimal column COSTO, built on first read through TearOff.COSTO.
        ''' </summary>
        Public ReadOnly Property COSTO() As AggregateParameter 
            Get
                If _COSTO_W Is Nothing Then
                    _COSTO_W = TearOff.COSTO
                End If
                Return _COSTO_W
            End Get
        End Property

        Public ReadOnly Property GRUPO() As AggregateParameter 
            Get
                If _GRUPO_W Is Nothing Then
                    _GRUPO_W = TearOff.GRUPO
                End If
                Return _GRUPO_W
            End Get
        End Property

        Public ReadOnly Property CODIGO() As AggregateParameter 
            Get
                If _CODIGO_W Is Nothing Then
                    _CODIGO_W = TearOff.CODIGO
                End If
                Return _CODIGO_W
            End Get
        End Property

        Public ReadOnly Property ORDENDECOMPRA() As AggregateParameter 
            Get
                If _ORDENDECOMPRA_W Is Nothing Then
                    _ORDENDECOMPRA_W = TearOff.ORDENDECOMPRA
                End If
                ' Last cached aggregate; the slot behind it is cleared, with the other 24, by
                ' AggregateClauseReset.
                Return _ORDENDECOMPRA_W
            End Get
        End Property

        ''' <summary>
        ''' One slot per column, holding the aggregate parameter already registered for it or
        ''' Nothing; these are separate from the WhereClause slots of the same names, since each
        ''' nested class owns its own fields.
        ''' </summary>
        Private _ID_W As AggregateParameter = Nothing
        Private _NUMERO_W As AggregateParameter = Nothing
        Private _REFERENCIA_W As AggregateParameter = Nothing
        Private _DESCRIPCION_W As AggregateParameter = Nothing
        Private _VALOR_W As AggregateParameter = Nothing
        Private _CANTIDAD_W As AggregateParameter = Nothing
        Private _DESCUENTO_W As AggregateParameter = Nothing
        Private _TARIFAIVA_W As AggregateParameter = Nothing
        Private _NUMEROREMISION_W As AggregateParameter = Nothing
        Private _ENSAMBLADO_W As AggregateParameter = Nothing
        Private _DETALLEENSAMBLADO_W As AggregateParameter = Nothing
        Private _ANULADO_W As AggregateParameter = Nothing
        Private _NUMEROPEDIDO_W As AggregateParameter = Nothing
        Private _CCOSTOS_W As AggregateParameter = Nothing
        Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
        Private _SERIE_W As AggregateParameter = Nothing
        Private _DOLARES_W As AggregateParameter = Nothing
        Private _CODIGOPROD_W As AggregateParameter = Nothing
        Private _PLANPROD_W As AggregateParameter = Nothing
        Private _DESCRIPCIONDOS_W As AggregateParameter = Nothing
        Private _IDENSAMBLADO_W As AggregateParameter = Nothing
        Private _COSTO_W As AggregateParameter = Nothing
        Private _GRUPO_W As AggregateParameter = Nothing
        Private _CODIGO_W As AggregateParameter = Nothing
        Private _ORDENDECOMPRA_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears all 25 aggregate slots and then flushes the aggregate parameters on the entity's
        ''' Query, so the next cached read registers a fresh parameter rather than returning one
        ''' from before the flush.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _ID_W = Nothing
        _NUMERO_W = Nothing
        _REFERENCIA_W = Nothing
        _DESCRIPCION_W = Nothing
        _VALOR_W = Nothing
        _CANTIDAD_W = Nothing
        _DESCUENTO_W = Nothing
        _TARIFAIVA_W = Nothing
        _NUMEROREMISION_W = Nothing
        _ENSAMBLADO_W = Nothing
        _DETALLEENSAMBLADO_W = Nothing
        _ANULADO_W = Nothing
        _NUMEROPEDIDO_W = Nothing
        _CCOSTOS_W = Nothing
        _UNIDADMEDIDA_W = Nothing
        _SERIE_W = Nothing
        _DOLARES_W = Nothing
        _CODIGOPROD_W = Nothing
        _PLANPROD_W = Nothing
        _DESCRIPCIONDOS_W = Nothing
        _IDENSAMBLADO_W = Nothing
        _COSTO_W = Nothing
        _GRUPO_W = Nothing
        _CODIGO_W = Nothing
        _ORDENDECOMPRA_W = Nothing
            ' Issued on the same Query the tear-off registers with; the filter parameters are left
            ' to WhereClauseReset.
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        ''' <summary>
        ''' Ties the clause to one entity; the Aggregate property passes Me.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Lazily creates the single tear-off for this clause and reuses it on later reads.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        ''' <summary>
        ''' Filled by TearOff on first use; AggregateClauseReset leaves it in place, as it holds no
        ''' per-column state.
        ''' </summary>
        Private _tearOff as TearOffAggregateParameter = nothing
    ''' <summary>
    ''' The owning entity, read by the nested tear-off through _clause._entity.
    ''' </summary>
    Private _entity As BusinessEntity

    End Class	

    ''' <summary>
    ''' Creates the aggregate clause on first access and reuses it; FlushData clears the backing
    ''' field, so the next read after a flush starts a new clause with empty caches.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If

            Return _aggregateClause
        End Get
    End Property
	
    ''' <summary>
    ''' Backing field for Aggregate; a class-level Dim is Private.
    ''' </summary>
    Dim _aggregateClause As AggregateClause = nothing
#End Region	


	
    ''' <summary>
    ''' Passes straight through to the base AddNew; because it is an override, a further derived
    ''' class can override it again to act when a new row is added.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
        
    End Sub
	
	''' <summary>
	''' Drops both builder objects before the base flush, so Where and Aggregate hand out fresh
	''' clauses with empty caches afterwards. Only the references are released; neither clause's
	''' reset method is called here.
	''' </summary>
	Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing		
        ' The base flush runs last, once both clause fields are already Nothing.
        MyBase.FlushData()
    End Sub
		
	
    ''' <summary>
    ''' Runs the LoadAll stored procedure with no arguments and returns the base LoadFromSql result
    ''' unchanged.
    ''' </summary>
    Public Function LoadAll() As Boolean
    
        ' Left as Nothing: the LoadAll procedure is called without arguments.
        Dim parameters As ListDictionary = Nothing
        
        
        ' The SchemaStoredProcedure prefix goes inside the square brackets, so a prefix P yields
        ' the text [Pproc_TBLDETALLESFACTURASNLoadAll]; CommandType.StoredProcedure makes that
        ' text a procedure name rather than a SQL batch.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESFACTURASNLoadAll]", parameters, CommandType.StoredProcedure)
        
    End Function

    ''' <summary>
    ''' Loads by the single integer key ID; Overridable, so a derived entity can wrap or replace the
    ''' lookup.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal ID As Integer) As Boolean

        ' A ListDictionary holds the one key/value pair; its keys here are SqlParameter objects,
        ' not strings.
        Dim parameters As ListDictionary = New ListDictionary()    		
        ' The key is a new @ID Int parameter from Parameters and the value is the argument, so
        ' LoadByPrimaryKey(42) pairs @ID with 42.
        parameters.Add(_TBLDETALLESFACTURASN.Parameters.ID, ID)		

        ' Same bracketed prefix-plus-name scheme as LoadAll, with the parameter list passed this
        ' time.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESFACTURASNLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function

    Protected Overrides Function GetInsertCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESFACTURASNInsert]"
        ' CreateParameters must run before the lookup below, since @ID only exists in the
        ' collection after this call.
        Me.CreateParameters(cmd)

        Dim p As SqlParameter
        ' Parameters.ID creates a throwaway SqlParameter only to read its name, @ID; the lookup
        ' then finds the parameter CreateParameters added under that name.
        p = cmd.Parameters(Parameters.ID.ParameterName)
        ' Output lets the procedure return @ID; together with the SourceColumn ID set in
        ' CreateParameters, a data adapter can copy the returned value into the row being
        ' inserted.
        p.Direction = ParameterDirection.Output

        Return cmd   
    
    End Function
	
    Protected Overrides Function GetUpdateCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESFACTURASNUpdate]"        
        ' Reuses the same 25-parameter list as insert; the update procedure must accept every one
        ' of those names.
        Me.CreateParameters(cmd)
        Return cmd
        
    End Function
	
    Protected Overrides Function GetDeleteCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESFACTURASNDelete]"
        Dim p As SqlParameter
        ' Add returns the SqlParameter it was given, so the next two lines configure the very
        ' parameter that sits in the collection.
        p = cmd.Parameters.Add(Parameters.ID)
        p.SourceColumn = ColumnNames.ID
        ' Current version: the adapter takes the key from the row's current data.
        p.SourceVersion = DataRowVersion.Current

        Return cmd
    
    End Function	
	
    ''' <summary>
    ''' Adds one parameter per column, 25 in all, each bound by SourceColumn to the same-named
    ''' column and reading DataRowVersion.Current. Each Parameters property returns a new
    ''' SqlParameter, which matters because a SqlParameter can belong to only one collection at a
    ''' time; a shared instance would fail as soon as a second command was built.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
    
        Dim p As SqlParameter
        ' Each p = Add(...) returns the newly added parameter, so the two lines after it configure
        ' that parameter and not the one before.
        p = cmd.Parameters.Add(Parameters.ID)
        p.SourceColumn = ColumnNames.ID
        ' Current rather than Original, so an insert or update sends the values as edited, not as
        ' first loaded.
        p.SourceVersion = DataRowVersion.Current

        ' NUMERO goes out as Char(12); the SourceColumn links it to the NUMERO column of the row
        ' being saved.
        p = cmd.Parameters.Add(Parameters.NUMERO)
        p.SourceColumn = ColumnNames.NUMERO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.REFERENCIA)
        p.SourceColumn = ColumnNames.REFERENCIA
        p.SourceVersion = DataRowVersion.Current

        ' DESCRIPCION is bound as VarChar(78), the same definition DESCRIPCIONDOS gets further
        ' down.
        p = cmd.Parameters.Add(Parameters.DESCRIPCION)
        p.SourceColumn = ColumnNames.DESCRIPCION
        p.SourceVersion = DataRowVersion.Current

        ' VALOR is the first of the Decimal columns; the parameter carries no precision or scale
        ' of its own.
        p = cmd.Parameters.Add(Parameters.VALOR)
        p.SourceColumn = ColumnNames.VALOR
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CANTIDAD)
        p.SourceColumn = ColumnNames.CANTIDAD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DESCUENTO)
        p.SourceColumn = ColumnNames.DESCUENTO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TARIFAIVA)
        p.SourceColumn = ColumnNames.TARIFAIVA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NUMEROREMISION)
        p.SourceColumn = ColumnNames.NUMEROREMISION
        p.SourceVersion = DataRowVersion.Current

        ' ENSAMBLADO and DETALLEENSAMBLADO are Int parameters, matching their Integer properties.
        p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
        p.SourceColumn = ColumnNames.ENSAMBLADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DETALLEENSAMBLADO)
        p.SourceColumn = ColumnNames.DETALLEENSAMBLADO
        p.SourceVersion = DataRowVersion.Current

        ' ANULADO, another Int column, is sent like any other value; nothing here treats it
        ' specially.
        p = cmd.Parameters.Add(Parameters.ANULADO)
        p.SourceColumn = ColumnNames.ANULADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NUMEROPEDIDO)
        p.SourceColumn = ColumnNames.NUMEROPEDIDO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CCOSTOS)
        p.SourceColumn = ColumnNames.CCOSTOS
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
        p.SourceColumn = ColumnNames.UNIDADMEDIDA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.SERIE)
        p.SourceColumn = ColumnNames.SERIE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DOLARES)
        p.SourceColumn = ColumnNames.DOLARES
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CODIGOPROD)
        p.SourceColumn = ColumnNames.CODIGOPROD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.PLANPROD)
        p.SourceColumn = ColumnNames.PLANPROD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DESCRIPCIONDOS)
        p.SourceColumn = ColumnNames.DESCRIPCIONDOS
        p.SourceVersion = DataRowVersion.Current

        ' IDENSAMBLADO is bound as VarChar(20), so its value is sent as text even though
        ' ENSAMBLADO beside it is an integer.
        p = cmd.Parameters.Add(Parameters.IDENSAMBLADO)
        p.SourceColumn = ColumnNames.IDENSAMBLADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.COSTO)
        p.SourceColumn = ColumnNames.COSTO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.GRUPO)
        p.SourceColumn = ColumnNames.GRUPO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current

        ' Last of the 25. Stored procedures receive these by name, so their order need not match
        ' the procedure's, but every name must exist in each procedure that gets this list.
        p = cmd.Parameters.Add(Parameters.ORDENDECOMPRA)
        p.SourceColumn = ColumnNames.ORDENDECOMPRA
        p.SourceVersion = DataRowVersion.Current

    End Sub	
	
#Region "Properties" 
        ''' <summary>
        ''' Typed access to the ID column through the base integer getter and setter; for a column
        ''' that may be null, s_ID checks IsColumnNull before reading.
        ''' </summary>
        Public Overridable Property ID As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.ID)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.ID, Value)
            End Set
        End Property

        ''' <summary>
        ''' NUMERO is read and written as a String; the Char(12) typing applies only when it is sent
        ''' as a parameter.
        ''' </summary>
        Public Overridable Property NUMERO As String
            Get
                Return MyBase.GetString(ColumnNames.NUMERO)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.NUMERO, Value)
            End Set
        End Property

        Public Overridable Property REFERENCIA As String
            Get
                Return MyBase.GetString(ColumnNames.REFERENCIA)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.REFERENCIA, Value)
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
        ''' VALOR is exposed as Decimal, matching its Decimal parameter; the other Decimal
        ''' properties follow the same pattern.
        ''' </summary>
        Public Overridable Property VALOR As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.VALOR)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.VALOR, Value)
            End Set
        End Property

        Public Overridable Property CANTIDAD As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.CANTIDAD)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.CANTIDAD, Value)
            End Set
        End Property

        Public Overridable Property DESCUENTO As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.DESCUENTO)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.DESCUENTO, Value)
            End Set
        End Property

        Public Overridable Property TARIFAIVA As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.TARIFAIVA)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.TARIFAIVA, Value)
            End Set
        End Property

        Public Overridable Property NUMEROREMISION As String
            Get
                Return MyBase.GetString(ColumnNames.NUMEROREMISION)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.NUMEROREMISION, Value)
            End Set
        End Property

        ''' <summary>
        ''' ENSAMBLADO is an Integer property, whereas IDENSAMBLADO further down is a String.
        ''' </summary>
        Public Overridable Property ENSAMBLADO As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
            End Set
        End Property

        Public Overridable Property DETALLEENSAMBLADO As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.DETALLEENSAMBLADO)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.DETALLEENSAMBLADO, Value)
            End Set
        End Property

        ''' <summary>
        ''' ANULADO is stored as an Integer through the base SetInteger; the property itself sets no
        ''' range.
        ''' </summary>
        Public Overridable Property ANULADO As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.ANULADO)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.ANULADO, Value)
            End Set
        End Property

        Public Overridable Property NUMEROPEDIDO As String
            Get
                Return MyBase.GetString(ColumnNames.NUMEROPEDIDO)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.NUMEROPEDIDO, Value)
            End Set
        End Property

        Public Overridable Property CCOSTOS As String
            Get
                Return MyBase.GetString(ColumnNames.CCOSTOS)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.CCOSTOS, Value)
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

        Public Overridable Property SERIE As String
            Get
                Return MyBase.GetString(ColumnNames.SERIE)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.SERIE, Value)
            End Set
        End Property

        ''' <summary>
        ''' DOLARES is a Decimal like VALOR and COSTO, read and written through GetDecimal and
        ''' SetDecimal.
        ''' </summary>
        Public Overridable Property DOLARES As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.DOLARES)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.DOLARES, Value)
            End Set
        End Property

        Public Overridable Property CODIGOPROD As String
            Get
                Return MyBase.GetString(ColumnNames.CODIGOPROD)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.CODIGOPROD, Value)
            End Set
        End Property

        Public Overridable Property PLANPROD As String
            Get
                Return MyBase.GetString(ColumnNames.PLANPROD)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.PLANPROD, Value)
            End Set
        End Property

        Public Overridable Property DESCRIPCIONDOS As String
            Get
                Return MyBase.GetString(ColumnNames.DESCRIPCIONDOS)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.DESCRIPCIONDOS, Value)
            End Set
        End Property

        ''' <summary>
        ''' String property, in line with its VarChar(20) parameter, despite the ID-like name.
        ''' </summary>
        Public Overridable Property IDENSAMBLADO As String
            Get
                Return MyBase.GetString(ColumnNames.IDENSAMBLADO)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.IDENSAMBLADO, Value)
            End Set
        End Property

        Public Overridable Property COSTO As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.COSTO)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.COSTO, Value)
            End Set
        End Property

        Public Overridable Property GRUPO As String
            Get
                Return MyBase.GetString(ColumnNames.GRUPO)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.GRUPO, Value)
            End Set
        End Property

        Public Overridable Property CODIGO As String
            Get
                Return MyBase.GetString(ColumnNames.CODIGO)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.CODIGO, Value)
            End Set
        End Property

        ''' <summary>
        ''' Last typed property; every setter in this region writes directly by column name with no
        ''' checks of its own.
        ''' </summary>
        Public Overridable Property ORDENDECOMPRA As String
            Get
                Return MyBase.GetString(ColumnNames.ORDENDECOMPRA)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.ORDENDECOMPRA, Value)
            End Set
        End Property


#End Region  
	
#Region "String Properties" 

        ''' <summary>
        ''' Text view of ID: a null column reads as String.Empty and assigning String.Empty stores a
        ''' null, so null and empty text count as the same value in both directions.
        ''' </summary>
        Public Overridable Property s_ID As String
            Get
                ' Null is checked first so the integer formatter is never asked to format a null
                ' value.
                If Me.IsColumnNull(ColumnNames.ID) then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.ID)
                End If
            End Get
            Set(ByVal Value As String)
                ' VB's = on strings treats Nothing as equal to String.Empty, so assigning Nothing
                ' also stores a null; a string of spaces is not empty and goes to the conversion
                ' branch.
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.ID)
                Else			
                    ' The base helper converts the text, and its result is written back through
                    ' the typed ID property, so an override of ID in a derived class also sees
                    ' values set as text.
                    Me.ID = MyBase.SetIntegerAsString(ColumnNames.ID, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' For a text column the string form adds only the null mapping: an empty string cannot be
        ''' stored through this property, since it becomes a null.
        ''' </summary>
        Public Overridable Property s_NUMERO As String
            Get
                If Me.IsColumnNull(ColumnNames.NUMERO) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.NUMERO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.NUMERO)
                Else			
                    ' The value passes through SetStringAsString and then through the typed NUMERO
                    ' setter, so overrides of NUMERO apply here too.
                    Me.NUMERO = MyBase.SetStringAsString(ColumnNames.NUMERO, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_REFERENCIA As String
            Get
                If Me.IsColumnNull(ColumnNames.REFERENCIA) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.REFERENCIA)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.REFERENCIA)
                Else			
                    Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_DESCRIPCION As String
            Get
                If Me.IsColumnNull(ColumnNames.DESCRIPCION) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.DESCRIPCION)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.DESCRIPCION)
                Else			
                    Me.DESCRIPCION = MyBase.SetStringAsString(ColumnNames.DESCRIPCION, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Decimal column shown as text: a null reads as String.Empty, while a stored zero reads as
        ''' the base formatter's text for 0, so zero and null stay distinct.
        ''' </summary>
        Public Overridable Property s_VALOR As String
            Get
                If Me.IsColumnNull(ColumnNames.VALOR) then
                    Return String.Empty
                Else
                    Return MyBase.GetDecimalAsString(ColumnNames.VALOR)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.VALOR)
                Else			
                    ' Converting the text to Decimal is left to SetDecimalAsString; its result
                    ' reaches VALOR through the typed setter.
                    Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_CANTIDAD As String
            Get
                If Me.IsColumnNull(ColumnNames.CANTIDAD) then
                    Return String.Empty
                Else
                    Return MyBase.GetDecimalAsString(ColumnNames.CANTIDAD)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.CANTIDAD)
                Else			
                    Me.CANTIDAD = MyBase.SetDecimalAsString(ColumnNames.CANTIDAD, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_DESCUENTO As String
            Get
                If Me.IsColumnNull(ColumnNames.DESCUENTO) then
                    Return String.Empty
                Else
                    Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.DESCUENTO)
                Else			
                    Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_TARIFAIVA As String
            Get
                If Me.IsColumnNull(ColumnNames.TARIFAIVA) then
                    Return String.Empty
                Else
                    Return MyBase.GetDecimalAsString(ColumnNames.TARIFAIVA)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.TARIFAIVA)
                Else			
                    Me.TARIFAIVA = MyBase.SetDecimalAsString(ColumnNames.TARIFAIVA, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_NUMEROREMISION As String
            Get
                If Me.IsColumnNull(ColumnNames.NUMEROREMISION) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.NUMEROREMISION)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.NUMEROREMISION)
                Else			
                    Me.NUMEROREMISION = MyBase.SetStringAsString(ColumnNames.NUMEROREMISION, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer column behind a text property: empty text means null, anything else is converted
        ''' by SetIntegerAsString.
        ''' </summary>
        Public Overridable Property s_ENSAMBLADO As String
            Get
                If Me.IsColumnNull(ColumnNames.ENSAMBLADO) then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.ENSAMBLADO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.ENSAMBLADO)
                Else			
                    Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_DETALLEENSAMBLADO As String
            Get
                If Me.IsColumnNull(ColumnNames.DETALLEENSAMBLADO) then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.DETALLEENSAMBLADO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.DETALLEENSAMBLADO)
                Else			
                    Me.DETALLEENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.DETALLEENSAMBLADO, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' ANULADO as text; assigning String.Empty makes the column null rather than 0.
        ''' </summary>
        Public Overridable Property s_ANULADO As String
            Get
                If Me.IsColumnNull(ColumnNames.ANULADO) then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.ANULADO)
                Else			
                    Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_NUMEROPEDIDO As String
            Get
                If Me.IsColumnNull(ColumnNames.NUMEROPEDIDO) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.NUMEROPEDIDO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.NUMEROPEDIDO)
                Else			
                    Me.NUMEROPEDIDO = MyBase.SetStringAsString(ColumnNames.NUMEROPEDIDO, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_CCOSTOS As String
            Get
                If Me.IsColumnNull(ColumnNames.CCOSTOS) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.CCOSTOS)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.CCOSTOS)
                Else			
                    Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_UNIDADMEDIDA As String
            Get
                If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.UNIDADMEDIDA)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
                Else			
                    Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_SERIE As String
            Get
                If Me.IsColumnNull(ColumnNames.SERIE) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.SERIE)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.SERIE)
                Else			
                    Me.SERIE = MyBase.SetStringAsString(ColumnNames.SERIE, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-or-convert rule as s_VALOR, applied to DOLARES.
        ''' </summary>
        Public Overridable Property s_DOLARES As String
            Get
                If Me.IsColumnNull(ColumnNames.DOLARES) then
                    Return String.Empty
                Else
                    Return MyBase.GetDecimalAsString(ColumnNames.DOLARES)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.DOLARES)
                Else			
                    Me.DOLARES = MyBase.SetDecimalAsString(ColumnNames.DOLARES, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_CODIGOPROD As String
            Get
                If Me.IsColumnNull(ColumnNames.CODIGOPROD) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.CODIGOPROD)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.CODIGOPROD)
                Else			
                    Me.CODIGOPROD = MyBase.SetStringAsString(ColumnNames.CODIGOPROD, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_PLANPROD As String
            Get
                If Me.IsColumnNull(ColumnNames.PLANPROD) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.PLANPROD)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.PLANPROD)
                Else			
                    Me.PLANPROD = MyBase.SetStringAsString(ColumnNames.PLANPROD, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_DESCRIPCIONDOS As String
            Get
                If Me.IsColumnNull(ColumnNames.DESCRIPCIONDOS) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.DESCRIPCIONDOS)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.DESCRIPCIONDOS)
                Else			
                    Me.DESCRIPCIONDOS = MyBase.SetStringAsString(ColumnNames.DESCRIPCIONDOS, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text-to-text for IDENSAMBLADO, so the only conversion is empty string to null.
        ''' </summary>
        Public Overridable Property s_IDENSAMBLADO As String
            Get
                If Me.IsColumnNull(ColumnNames.IDENSAMBLADO) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.IDENSAMBLADO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.IDENSAMBLADO)
                Else			
                    Me.IDENSAMBLADO = MyBase.SetStringAsString(ColumnNames.IDENSAMBLADO, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' COSTO as text; null reads back as String.Empty and empty input stores a null.
        ''' </summary>
        Public Overridable Property s_COSTO As String
            Get
                If Me.IsColumnNull(ColumnNames.COSTO) then
                    Return String.Empty
                Else
                    Return MyBase.GetDecimalAsString(ColumnNames.COSTO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.COSTO)
                Else			
                    Me.COSTO = MyBase.SetDecimalAsString(ColumnNames.COSTO, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_GRUPO As String
            Get
                If Me.IsColumnNull(ColumnNames.GRUPO) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.GRUPO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.GRUPO)
                Else			
                    Me.GRUPO = MyBase.SetStringAsString(ColumnNames.GRUPO, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_CODIGO As String
            Get
                If Me.IsColumnNull(ColumnNames.CODIGO) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.CODIGO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.CODIGO)
                Else			
                    Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Last string property; as with the others, its getter never returns Nothing for a null
        ''' column, only String.Empty.
        ''' </summary>
        Public Overridable Property s_ORDENDECOMPRA As String
            Get
                If Me.IsColumnNull(ColumnNames.ORDENDECOMPRA) then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.ORDENDECOMPRA)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.ORDENDECOMPRA)
                Else			
                    Me.ORDENDECOMPRA = MyBase.SetStringAsString(ColumnNames.ORDENDECOMPRA, Value)
                End If
            End Set
        End Property


#End Region  

#Region "Parameters"
    ''' <summary>
    ''' Protected, so only this class and derived entities can reach it. Every property is Shared
    ''' yet returns a new SqlParameter on each call rather than a cached one, so a caller can add
    ''' the result to any collection and change it without touching another command's copy.
    ''' </summary>
    Protected class Parameters
        
        Public Shared ReadOnly Property ID As SqlParameter
            Get
                ' Size 0 for Int: length is not used for a fixed-size type.
                Return New SqlParameter("@ID", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property NUMERO As SqlParameter
            Get
                ' Char is fixed-length: a value shorter than 12 characters is padded with spaces
                ' to the full width on the server side.
                Return New SqlParameter("@NUMERO", SqlDbType.Char, 12)
            End Get
        End Property

        Public Shared ReadOnly Property REFERENCIA As SqlParameter
            Get
                ' VarChar(20): variable length, up to 20 characters.
                Return New SqlParameter("@REFERENCIA", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property DESCRIPCION As SqlParameter
            Get
                ' VarChar(78), the same length as DESCRIPCIONDOS.
                Return New SqlParameter("@DESCRIPCION", SqlDbType.VarChar, 78)
            End Get
        End Property

        Public Shared ReadOnly Property VALOR As SqlParameter
            Get
                ' Decimal with size 0; no precision or scale is set on this parameter.
                Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property CANTIDAD As SqlParameter
            Get
                Return New SqlParameter("@CANTIDAD", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property DESCUENTO As SqlParameter
            Get
                Return New SqlParameter("@DESCUENTO", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property TARIFAIVA As SqlParameter
            Get
                Return New SqlParameter("@TARIFAIVA", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property NUMEROREMISION As SqlParameter
            Get
                ' VarChar(12), while NUMERO with the same length is Char.
                Return New SqlParameter("@NUMEROREMISION", SqlDbType.VarChar, 12)
            End Get
        End Property

        Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
            Get
                Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property DETALLEENSAMBLADO As SqlParameter
            Get
                Return New SqlParameter("@DETALLEENSAMBLADO", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property ANULADO As SqlParameter
            Get
                ' Int, as for ID, ENSAMBLADO and DETALLEENSAMBLADO.
                Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property NUMEROPEDIDO As SqlParameter
            Get
                Return New SqlParameter("@NUMEROPEDIDO", SqlDbType.VarChar, 12)
            End Get
        End Property

        Public Shared ReadOnly Property CCOSTOS As SqlParameter
            Get
                Return New SqlParameter("@CCOSTOS", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
            Get
                ' VarChar(15), the shortest text column here apart from the Char(12) and
                ' VarChar(12) ones.
                Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.VarChar, 15)
            End Get
        End Property

        Public Shared ReadOnly Property SERIE As SqlParameter
            Get
                ' VarChar(50), the same as CODIGOPROD and PLANPROD.
                Return New SqlParameter("@SERIE", SqlDbType.VarChar, 50)
            End Get
        End Property

        Public Shared ReadOnly Property DOLARES As SqlParameter
            Get
                Return New SqlParameter("@DOLARES", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property CODIGOPROD As SqlParameter
            Get
                Return New SqlParameter("@CODIGOPROD", SqlDbType.VarChar, 50)
            End Get
        End Property

        Public Shared ReadOnly Property PLANPROD As SqlParameter
            Get
                Return New SqlParameter("@PLANPROD", SqlDbType.VarChar, 50)
            End Get
        End Property

        Public Shared ReadOnly Property DESCRIPCIONDOS As SqlParameter
            Get
                Return New SqlParameter("@DESCRIPCIONDOS", SqlDbType.VarChar, 78)
            End Get
        End Property

        Public Shared ReadOnly Property IDENSAMBLADO As SqlParameter
            Get
                ' VarChar(20), so IDENSAMBLADO travels as text.
                Return New SqlParameter("@IDENSAMBLADO", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property COSTO As SqlParameter
            Get
                Return New SqlParameter("@COSTO", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property GRUPO As SqlParameter
            Get
                ' Char(20) fixed length, shared with CODIGO and ORDENDECOMPRA.
                Return New SqlParameter("@GRUPO", SqlDbType.Char, 20)
            End Get
        End Property

        Public Shared ReadOnly Property CODIGO As SqlParameter
            Get
                Return New SqlParameter("@CODIGO", SqlDbType.Char, 20)
            End Get
        End Property

        Public Shared ReadOnly Property ORDENDECOMPRA As SqlParameter
            Get
                ' Last of the 25 parameter definitions; each name here must match a parameter of
                ' the procedures that use CreateParameters.
                Return New SqlParameter("@ORDENDECOMPRA", SqlDbType.Char, 20)
            End Get
        End Property


    End Class
#End Region	

#Region "ColumnNames"
    ''' <summary>
    ''' Column-name constants used as keys for the base getters and setters and as SourceColumn
    ''' values; changing one changes both what the properties read and which column a command
    ''' parameter draws from.
    ''' </summary>
    Public class ColumnNames
        
        Public Const ID As String = "ID"
        Public Const NUMERO As String = "NUMERO"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const VALOR As String = "VALOR"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const DESCUENTO As String = "DESCUENTO"
        Public Const TARIFAIVA As String = "TARIFAIVA"
        Public Const NUMEROREMISION As String = "NUMEROREMISION"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"
        Public Const DETALLEENSAMBLADO As String = "DETALLEENSAMBLADO"
        Public Const ANULADO As String = "ANULADO"
        Public Const NUMEROPEDIDO As String = "NUMEROPEDIDO"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const SERIE As String = "SERIE"
        Public Const DOLARES As String = "DOLARES"
        Public Const CODIGOPROD As String = "CODIGOPROD"
        Public Const PLANPROD As String = "PLANPROD"
        Public Const DESCRIPCIONDOS As String = "DESCRIPCIONDOS"
        Public Const IDENSAMBLADO As String = "IDENSAMBLADO"
        Public Const COSTO As String = "COSTO"
        Public Const GRUPO As String = "GRUPO"
        Public Const CODIGO As String = "CODIGO"
        Public Const ORDENDECOMPRA As String = "ORDENDECOMPRA"


        ''' <summary>
        ''' Maps a column name to its property name through a Shared Hashtable built on the first
        ''' call. Lookups are case-sensitive and an unknown name yields Nothing, since a Hashtable
        ''' returns Nothing for a missing key and CType passes it through: ToPropertyName("VALOR")
        ''' gives "VALOR", ToPropertyName("valor") gives Nothing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            ' The table is built once and then kept in the Shared field ht for every later call.
            If ht Is Nothing Then

                ht = new Hashtable
                
                ' For all 25 columns the key and value are the same text, so in practice the map
                ' returns the name itself for a known column and Nothing otherwise.
                ht(ID) = _TBLDETALLESFACTURASN.PropertyNames.ID
                ht(NUMERO) = _TBLDETALLESFACTURASN.PropertyNames.NUMERO
                ht(REFERENCIA) = _TBLDETALLESFACTURASN.PropertyNames.REFERENCIA
                ht(DESCRIPCION) = _TBLDETALLESFACTURASN.PropertyNames.DESCRIPCION
                ht(VALOR) = _TBLDETALLESFACTURASN.PropertyNames.VALOR
                ht(CANTIDAD) = _TBLDETALLESFACTURASN.PropertyNames.CANTIDAD
                ht(DESCUENTO) = _TBLDETALLESFACTURASN.PropertyNames.DESCUENTO
                ht(TARIFAIVA) = _TBLDETALLESFACTURASN.PropertyNames.TARIFAIVA
                ht(NUMEROREMISION) = _TBLDETALLESFACTURASN.PropertyNames.NUMEROREMISION
                ht(ENSAMBLADO) = _TBLDETALLESFACTURASN.PropertyNames.ENSAMBLADO
                ht(DETALLEENSAMBLADO) = _TBLDETALLESFACTURASN.PropertyNames.DETALLEENSAMBLADO
                ht(ANULADO) = _TBLDETALLESFACTURASN.PropertyNames.ANULADO
                ht(NUMEROPEDIDO) = _TBLDETALLESFACTURASN.PropertyNames.NUMEROPEDIDO
                ht(CCOSTOS) = _TBLDETALLESFACTURASN.PropertyNames.CCOSTOS
                ht(UNIDADMEDIDA) = _TBLDETALLESFACTURASN.PropertyNames.UNIDADMEDIDA
                ht(SERIE) = _TBLDETALLESFACTURASN.PropertyNames.SERIE
                ht(DOLARES) = _TBLDETALLESFACTURASN.PropertyNames.DOLARES
                ht(CODIGOPROD) = _TBLDETALLESFACTURASN.PropertyNames.CODIGOPROD
                ht(PLANPROD) = _TBLDETALLESFACTURASN.PropertyNames.PLANPROD
                ht(DESCRIPCIONDOS) = _TBLDETALLESFACTURASN.PropertyNames.DESCRIPCIONDOS
                ht(IDENSAMBLADO) = _TBLDETALLESFACTURASN.PropertyNames.IDENSAMBLADO
                ht(COSTO) = _TBLDETALLESFACTURASN.PropertyNames.COSTO
                ht(GRUPO) = _TBLDETALLESFACTURASN.PropertyNames.GRUPO
                ht(CODIGO) = _TBLDETALLESFACTURASN.PropertyNames.CODIGO
                ht(ORDENDECOMPRA) = _TBLDETALLESFACTURASN.PropertyNames.ORDENDECOMPRA

            End If
            
            ' CType to String is needed under Option Strict, because the Hashtable indexer returns
            ' Object.
            Return CType(ht(columnName), String)
            
        End Function
			
        ''' <summary>
        ''' Shared, so one table serves every caller; it is independent of the ht field in
        ''' PropertyNames despite the same name, as each nested class owns its own.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing				
		
    End Class
#End Region	

#Region "PropertyNames"
    ''' <summary>
    ''' Names of the typed properties, used where code refers to a property by name and as keys for
    ''' ToColumnName.
    ''' </summary>
    Public class PropertyNames
        
        Public Const ID As String = "ID"
        Public Const NUMERO As String = "NUMERO"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const VALOR As String = "VALOR"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const DESCUENTO As String = "DESCUENTO"
        Public Const TARIFAIVA As String = "TARIFAIVA"
        Public Const NUMEROREMISION As String = "NUMEROREMISION"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"
        Public Const DETALLEENSAMBLADO As String = "DETALLEENSAMBLADO"
        Public Const ANULADO As String = "ANULADO"
        Public Const NUMEROPEDIDO As String = "NUMEROPEDIDO"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const SERIE As String = "SERIE"
        Public Const DOLARES As String = "DOLARES"
        Public Const CODIGOPROD As String = "CODIGOPROD"
        Public Const PLANPROD As String = "PLANPROD"
        Public Const DESCRIPCIONDOS As String = "DESCRIPCIONDOS"
        Public Const IDENSAMBLADO As String = "IDENSAMBLADO"
        Public Const COSTO As String = "COSTO"
        Public Const GRUPO As String = "GRUPO"
        Public Const CODIGO As String = "CODIGO"
        Public Const ORDENDECOMPRA As String = "ORDENDECOMPRA"


        ''' <summary>
        ''' Reverse of ColumnNames.ToPropertyName: property name in, column name out, with the same
        ''' lazy Shared table, case-sensitive keys and Nothing for an unknown name.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
                
                ' Keys are the PropertyNames constants and values the ColumnNames constants; here
                ' too each pair is the same text.
                ht(ID) = _TBLDETALLESFACTURASN.ColumnNames.ID
                ht(NUMERO) = _TBLDETALLESFACTURASN.ColumnNames.NUMERO
                ht(REFERENCIA) = _TBLDETALLESFACTURASN.ColumnNames.REFERENCIA
                ht(DESCRIPCION) = _TBLDETALLESFACTURASN.ColumnNames.DESCRIPCION
                ht(VALOR) = _TBLDETALLESFACTURASN.ColumnNames.VALOR
                ht(CANTIDAD) = _TBLDETALLESFACTURASN.ColumnNames.CANTIDAD
                ht(DESCUENTO) = _TBLDETALLESFACTURASN.ColumnNames.DESCUENTO
                ht(TARIFAIVA) = _TBLDETALLESFACTURASN.ColumnNames.TARIFAIVA
                ht(NUMEROREMISION) = _TBLDETALLESFACTURASN.ColumnNames.NUMEROREMISION
                ht(ENSAMBLADO) = _TBLDETALLESFACTURASN.ColumnNames.ENSAMBLADO
                ht(DETALLEENSAMBLADO) = _TBLDETALLESFACTURASN.ColumnNames.DETALLEENSAMBLADO
                ht(ANULADO) = _TBLDETALLESFACTURASN.ColumnNames.ANULADO
                ht(NUMEROPEDIDO) = _TBLDETALLESFACTURASN.ColumnNames.NUMEROPEDIDO
                ht(CCOSTOS) = _TBLDETALLESFACTURASN.ColumnNames.CCOSTOS
                ht(UNIDADMEDIDA) = _TBLDETALLESFACTURASN.ColumnNames.UNIDADMEDIDA
                ht(SERIE) = _TBLDETALLESFACTURASN.ColumnNames.SERIE
                ht(DOLARES) = _TBLDETALLESFACTURASN.ColumnNames.DOLARES
                ht(CODIGOPROD) = _TBLDETALLESFACTURASN.ColumnNames.CODIGOPROD
                ht(PLANPROD) = _TBLDETALLESFACTURASN.ColumnNames.PLANPROD
                ht(DESCRIPCIONDOS) = _TBLDETALLESFACTURASN.ColumnNames.DESCRIPCIONDOS
                ht(IDENSAMBLADO) = _TBLDETALLESFACTURASN.ColumnNames.IDENSAMBLADO
                ht(COSTO) = _TBLDETALLESFACTURASN.ColumnNames.COSTO
                ht(GRUPO) = _TBLDETALLESFACTURASN.ColumnNames.GRUPO
                ht(CODIGO) = _TBLDETALLESFACTURASN.ColumnNames.CODIGO
                ht(ORDENDECOMPRA) = _TBLDETALLESFACTURASN.ColumnNames.ORDENDECOMPRA

            End If
            
            ' The explicit CType is again required by Option Strict to turn the Object from the
            ' Hashtable into a String.
            Return CType(ht(propertyName), String)
            
        End Function
			
        ''' <summary>
        ''' This class's own Shared map, filled on the first ToColumnName call.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing				
		
    End Class
#End Region	

#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ properties, each the typed name with an s_ prefix, so VALOR maps to s_VALOR;
    ''' meant for code that refers to the text forms by name. No lookup method is provided, unlike
    ''' the two classes above.
    ''' </summary>
    Public class StringPropertyNames
        
        Public Const ID As String = "s_ID"
        Public Const NUMERO As String = "s_NUMERO"
        Public Const REFERENCIA As String = "s_REFERENCIA"
        Public Const DESCRIPCION As String = "s_DESCRIPCION"
        Public Const VALOR As String = "s_VALOR"
        Public Const CANTIDAD As String = "s_CANTIDAD"
        Public Const DESCUENTO As String = "s_DESCUENTO"
        Public Const TARIFAIVA As String = "s_TARIFAIVA"
        Public Const NUMEROREMISION As String = "s_NUMEROREMISION"
        Public Const ENSAMBLADO As String = "s_ENSAMBLADO"
        Public Const DETALLEENSAMBLADO As String = "s_DETALLEENSAMBLADO"
        Public Const ANULADO As String = "s_ANULADO"
        Public Const NUMEROPEDIDO As String = "s_NUMEROPEDIDO"
        Public Const CCOSTOS As String = "s_CCOSTOS"
        Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
        Public Const SERIE As String = "s_SERIE"
        Public Const DOLARES As String = "s_DOLARES"
        Public Const CODIGOPROD As String = "s_CODIGOPROD"
        Public Const PLANPROD As String = "s_PLANPROD"
        Public Const DESCRIPCIONDOS As String = "s_DESCRIPCIONDOS"
        Public Const IDENSAMBLADO As String = "s_IDENSAMBLADO"
        Public Const COSTO As String = "s_COSTO"
        Public Const GRUPO As String = "s_GRUPO"
        Public Const CODIGO As String = "s_CODIGO"
        Public Const ORDENDECOMPRA As String = "s_ORDENDECOMPRA"


    End Class
#End Region		

End Class
