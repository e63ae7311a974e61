' Maps the dev_fac2_2000 table onto an abstract entity built on the dOOdads SqlClientEntity base.
' Typed properties and their string twins read and write the current row's columns by name.
' LoadAll and LoadByPrimaryKey fill the entity through stored procedures, and the Get*Command
' overrides build stored-procedure commands whose parameters are bound to columns through
' SourceColumn. Where and Aggregate hand out lazily built clause objects whose per-column
' properties register parameters on the entity's Query as a side effect of being read.
' WhereClauseReset, AggregateClauseReset and FlushData are what clear those cached parameters, so
' the clause caches and the Query stay in step.
#Region "Namespace Imports"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

''' <summary>
''' Being MustInherit, this class is used through a derived class. Every column access in it goes
''' through the base class's name-keyed getters and setters, keyed by the ColumnNames constants.
''' </summary>
Public MustInherit Class _dev_fac2_2000
    Inherits SqlClientEntity

    ''' <summary>
    ''' Sets the two base-class names, the query source and the mapping name, to the same table
    ''' name, dev_fac2_2000.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "dev_fac2_2000"
        Me.MappingName = "dev_fac2_2000"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds one cached WhereParameter per column. The first read of a column property creates that
    ''' parameter through TearOff, which also adds it to the owning entity's Query. Later reads
    ''' return the same object until WhereClauseReset runs.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Does no caching. Every property read builds a new WhereParameter and adds it to the
        ''' query. Reading TearOff.Valor twice therefore yields two separate conditions on valor,
        ''' for example one for a lower bound and one for an upper bound.
        ''' </summary>
        Public Class TearOffWhereParameter

            ''' <summary>
            ''' Keeps a back-reference to the clause. The getters below reach the clause's Private
            ''' _entity through it, which VB allows because this class is nested inside WhereClause.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


            Public ReadOnly Property Id() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Numero() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' The parameter is Char 20, matching the fixed-width referencia column described in
            ''' Parameters.
            ''' </summary>
            Public ReadOnly Property Referencia() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' The parameter here is VarChar with size 40, taken from Parameters.Descripcion.
            ''' </summary>
            Public ReadOnly Property Descripcion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Valor is compared through a Decimal parameter. Its precision and scale are left at
            ''' the SqlParameter defaults.
            ''' </summary>
            Public ReadOnly Property Valor() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor)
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

            Public ReadOnly Property Descuento() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Tarifaiva() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Ensamblado() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Ensamblado, Parameters.Ensamblado)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Anulado is an Int column, so the condition value goes out as an integer parameter.
            ''' </summary>
            Public ReadOnly Property Anulado() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Numeroremision() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numeroremision, Parameters.Numeroremision)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Numeropedido() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numeropedido, Parameters.Numeropedido)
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
            ''' Unlike the other columns, this column name is upper-case, "UNIDADMEDIDA", and it is
            ''' the same string as its property name.
            ''' </summary>
            Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Set once by the constructor and never replaced, so every tear-off property registers
            ''' on the same entity's Query.
            ''' </summary>
            Private _clause As WhereClause
        End Class
#End Region

        ''' <summary>
        ''' First read calls TearOff.Id, which registers one parameter. Later reads return the
        ''' cached object without adding anything. Reading Where.Id three times before a reset still
        ''' leaves exactly one id condition in the query.
        ''' </summary>
        Public ReadOnly Property Id() As WhereParameter
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        ''' <summary>
        ''' Because the same registered object is returned on each read, any change made through a
        ''' later read applies to the one numero condition already in the query.
        ''' </summary>
        Public ReadOnly Property Numero() As WhereParameter
            Get
                If _Numero_W Is Nothing Then
                    _Numero_W = TearOff.Numero
                End If
                Return _Numero_W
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
        ''' The same caching applies to Valor. To put two conditions on valor at once, one must come
        ''' from TearOff.Valor, since this property never yields a second instance.
        ''' </summary>
        Public ReadOnly Property Valor() As WhereParameter
            Get
                If _Valor_W Is Nothing Then
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
            End Get
        End Property

        Public ReadOnly Property Cantidad() As WhereParameter
            Get
                If _Cantidad_W Is Nothing Then
                    _Cantidad_W = TearOff.Cantidad
                End If
                Return _Cantidad_W
            End Get
        End Property

        Public ReadOnly Property Descuento() As WhereParameter
            Get
                If _Descuento_W Is Nothing Then
                    _Descuento_W = TearOff.Descuento
                End If
                Return _Descuento_W
            End Get
        End Property

        Public ReadOnly Property Tarifaiva() As WhereParameter
            Get
                If _Tarifaiva_W Is Nothing Then
                    _Tarifaiva_W = TearOff.Tarifaiva
                End If
                Return _Tarifaiva_W
            End Get
        End Property

        Public ReadOnly Property Ensamblado() As WhereParameter
            Get
                If _Ensamblado_W Is Nothing Then
                    _Ensamblado_W = TearOff.Ensamblado
                End If
                Return _Ensamblado_W
            End Get
        End Property

        ''' <summary>
        ''' A cached Anulado parameter survives until WhereClauseReset or FlushData. A condition set
        ''' in one query stays attached to the next one unless one of those is called in between.
        ''' </summary>
        Public ReadOnly Property Anulado() As WhereParameter
            Get
                If _Anulado_W Is Nothing Then
                    _Anulado_W = TearOff.Anulado
                End If
                Return _Anulado_W
            End Get
        End Property

        Public ReadOnly Property Numeroremision() As WhereParameter
            Get
                If _Numeroremision_W Is Nothing Then
                    _Numeroremision_W = TearOff.Numeroremision
                End If
                Return _Numeroremision_W
            End Get
        End Property

        Public ReadOnly Property Numeropedido() As WhereParameter
            Get
                If _Numeropedido_W Is Nothing Then
                    _Numeropedido_W = TearOff.Numeropedido
                End If
                Return _Numeropedido_W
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

        ''' <summary>
        ''' This is the last cached column. It follows the same pattern as the thirteen above it,
        ''' backed by _UNIDADMEDIDA_W.
        ''' </summary>
        Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
            Get
                If _UNIDADMEDIDA_W Is Nothing Then
                    _UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
                End If
                Return _UNIDADMEDIDA_W
            End Get
        End Property

        ''' <summary>
        ''' Each field is Nothing when no parameter for that column has been registered since the
        ''' last reset. A non-Nothing value is the very object that sits in the entity's Query.
        ''' </summary>
        Private _Id_W As WhereParameter = Nothing
        Private _Numero_W As WhereParameter = Nothing
        Private _Referencia_W As WhereParameter = Nothing
        Private _Descripcion_W As WhereParameter = Nothing
        Private _Valor_W As WhereParameter = Nothing
        Private _Cantidad_W As WhereParameter = Nothing
        Private _Descuento_W As WhereParameter = Nothing
        Private _Tarifaiva_W As WhereParameter = Nothing
        Private _Ensamblado_W As WhereParameter = Nothing
        Private _Anulado_W As WhereParameter = Nothing
        Private _Numeroremision_W As WhereParameter = Nothing
        Private _Numeropedido_W As WhereParameter = Nothing
        Private _Ccostos_W As WhereParameter = Nothing
        Private _UNIDADMEDIDA_W As WhereParameter = Nothing

        ''' <summary>
        ''' Both halves of this reset are needed. Flushing only the query would leave the caches
        ''' handing back parameters that are no longer in the query. Clearing only the caches would
        ''' leave the old conditions in place, and the next read would add a duplicate.
        ''' </summary>
        Public Sub WhereClauseReset()

            _Id_W = Nothing
            _Numero_W = Nothing
            _Referencia_W = Nothing
            _Descripcion_W = Nothing
            _Valor_W = Nothing
            _Cantidad_W = Nothing
            _Descuento_W = Nothing
            _Tarifaiva_W = Nothing
            _Ensamblado_W = Nothing
            _Anulado_W = Nothing
            _Numeroremision_W = Nothing
            _Numeropedido_W = Nothing
            _Ccostos_W = Nothing
            _UNIDADMEDIDA_W = Nothing
            ' The flush goes through the entity's Query. Parameters added directly via TearOff,
            ' which this class never caches, are registered on that same Query, so they are
            ' affected as well.
            Me._entity.Query.FlushWhereParameters()

        End Sub

        ''' <summary>
        ''' Created on first use and then kept. One instance serves all column reads because it
        ''' holds nothing but the back-reference to this clause.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Private _tearOff As TearOffWhereParameter


        ''' <summary>
        ''' Receives the owning entity. The Where property passes Me, so the clause and its tear-off
        ''' always act on that entity's Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        Private _entity As BusinessEntity
    End Class

    ''' <summary>
    ''' Mirrors WhereClause for aggregate parameters. It keeps its own caches and uses
    ''' AddAggregateParameter and FlushAggregateParameters, so resetting aggregates leaves
    ''' where-conditions alone and vice versa.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Builds a new AggregateParameter on every read and adds it to the query. This is how two
        ''' aggregates over the same column can be requested, since the cached properties below give
        ''' only one per column.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

            Public ReadOnly Property Id() As AggregateParameter
                Get
                    ' The local is named where as in the where tear-off, but it holds an
                    ' AggregateParameter for column "id" with a fresh @Id parameter.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Numero() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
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

            Public ReadOnly Property Valor() As AggregateParameter
                Get
                    ' Valor is a Decimal column, so this is the natural target for numeric
                    ' aggregates over the table.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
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

            Public ReadOnly Property Descuento() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descuento, Parameters.Descuento)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Tarifaiva() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Ensamblado() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ensamblado, Parameters.Ensamblado)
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

            Public ReadOnly Property Numeroremision() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numeroremision, Parameters.Numeroremision)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Numeropedido() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numeropedido, Parameters.Numeropedido)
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

            Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property


            Private _clause As AggregateClause
        End Class
#End Region

        ''' <summary>
        ''' The first read registers an aggregate on id through TearOff.Id. Later reads return that
        ''' same object until AggregateClauseReset or FlushData discards it.
        ''' </summary>
        Public ReadOnly Property Id() As AggregateParameter
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        Public ReadOnly Property Numero() As AggregateParameter
            Get
                If _Numero_W Is Nothing Then
                    _Numero_W = TearOff.Numero
                End If
                Return _Numero_W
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

        Public ReadOnly Property Valor() As AggregateParameter
            Get
                If _Valor_W Is Nothing Then
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
            End Get
        End Property

        ''' <summary>
        ''' The cache is per clause instance. A second Aggregate object would only appear after
        ''' FlushData, and it would start with all fields empty.
        ''' </summary>
        Public ReadOnly Property Cantidad() As AggregateParameter
            Get
                If _Cantidad_W Is Nothing Then
                    _Cantidad_W = TearOff.Cantidad
                End If
                Return _Cantidad_W
            End Get
        End Property

        Public ReadOnly Property Descuento() As AggregateParameter
            Get
                If _Descuento_W Is Nothing Then
                    _Descuento_W = TearOff.Descuento
                End If
                Return _Descuento_W
            End Get
        End Property

        Public ReadOnly Property Tarifaiva() As AggregateParameter
            Get
                If _Tarifaiva_W Is Nothing Then
                    _Tarifaiva_W = TearOff.Tarifaiva
                End If
                Return _Tarifaiva_W
            End Get
        End Property

        Public ReadOnly Property Ensamblado() As AggregateParameter
            Get
                If _Ensamblado_W Is Nothing Then
                    _Ensamblado_W = TearOff.Ensamblado
                End If
                Return _Ensamblado_W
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

        Public ReadOnly Property Numeroremision() As AggregateParameter
            Get
                If _Numeroremision_W Is Nothing Then
                    _Numeroremision_W = TearOff.Numeroremision
                End If
                Return _Numeroremision_W
            End Get
        End Property

        Public ReadOnly Property Numeropedido() As AggregateParameter
            Get
                If _Numeropedido_W Is Nothing Then
                    _Numeropedido_W = TearOff.Numeropedido
                End If
                Return _Numeropedido_W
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

        ''' <summary>
        ''' This is the last cached aggregate column. It is cleared together with the others in
        ''' AggregateClauseReset.
        ''' </summary>
        Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
            Get
                If _UNIDADMEDIDA_W Is Nothing Then
                    _UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
                End If
                Return _UNIDADMEDIDA_W
            End Get
        End Property

        ''' <summary>
        ''' These fields mirror the WhereClause caches: Nothing means no aggregate for that column
        ''' has been registered since the last reset.
        ''' </summary>
        Private _Id_W As AggregateParameter = Nothing
        Private _Numero_W As AggregateParameter = Nothing
        Private _Referencia_W As AggregateParameter = Nothing
        Private _Descripcion_W As AggregateParameter = Nothing
        Private _Valor_W As AggregateParameter = Nothing
        Private _Cantidad_W As AggregateParameter = Nothing
        Private _Descuento_W As AggregateParameter = Nothing
        Private _Tarifaiva_W As AggregateParameter = Nothing
        Private _Ensamblado_W As AggregateParameter = Nothing
        Private _Anulado_W As AggregateParameter = Nothing
        Private _Numeroremision_W As AggregateParameter = Nothing
        Private _Numeropedido_W As AggregateParameter = Nothing
        Private _Ccostos_W As AggregateParameter = Nothing
        Private _UNIDADMEDIDA_W As AggregateParameter = Nothing

        ''' <summary>
        ''' It clears the caches and flushes the query's aggregate list together, for the same
        ''' reason as WhereClauseReset: each half alone leaves the cache and the query out of step.
        ''' </summary>
        Public Sub AggregateClauseReset()

            _Id_W = Nothing
            _Numero_W = Nothing
            _Referencia_W = Nothing
            _Descripcion_W = Nothing
            _Valor_W = Nothing
            _Cantidad_W = Nothing
            _Descuento_W = Nothing
            _Tarifaiva_W = Nothing
            _Ensamblado_W = Nothing
            _Anulado_W = Nothing
            _Numeroremision_W = Nothing
            _Numeropedido_W = Nothing
            _Ccostos_W = Nothing
            _UNIDADMEDIDA_W = Nothing
            ' Only aggregate parameters are flushed here. Where-conditions registered on the same
            ' Query stay in place.
            Me._entity.Query.FlushAggregateParameters()

        End Sub

        ''' <summary>
        ''' The tear-off is created lazily and then kept for the life of this clause object.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Private _tearOff As TearOffAggregateParameter


        ''' <summary>
        ''' The Aggregate property passes the entity itself, so registrations land on that entity's
        ''' Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        Private _entity As BusinessEntity
    End Class

#End Region

#Region "Where Clause"
    ''' <summary>
    ''' Nothing until the first Where access, and set back to Nothing by FlushData.
    ''' </summary>
    Private _whereClause As _dev_fac2_2000.WhereClause = Nothing

    ''' <summary>
    ''' Builds the clause on first access and then always returns the same one. Its per-column
    ''' caches therefore persist across reads until reset or flush.
    ''' </summary>
    Public ReadOnly Property Where() As _dev_fac2_2000.WhereClause
        Get
            If Me._whereClause Is Nothing Then
                Me._whereClause = New _dev_fac2_2000.WhereClause(Me)
            End If

            Return Me._whereClause
        End Get
    End Property
#End Region

#Region "Aggregate Clause"
    ''' <summary>
    ''' Nothing until the first Aggregate access, and set back to Nothing by FlushData.
    ''' </summary>
    Private _aggregateClause As _dev_fac2_2000.AggregateClause = Nothing

    ''' <summary>
    ''' Built lazily like Where, with its own cached instance, so where and aggregate state never
    ''' share objects.
    ''' </summary>
    Public ReadOnly Property Aggregate() As _dev_fac2_2000.AggregateClause
        Get
            If Me._aggregateClause Is Nothing Then
                Me._aggregateClause = New _dev_fac2_2000.AggregateClause(Me)
            End If

            Return Me._aggregateClause
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Only forwards to the base AddNew. Overriding it here adds no behavior of its own.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' Both clause objects are dropped before the base flush. The next Where or Aggregate read then
    ''' builds a new clause with empty caches instead of returning parameters cached before the
    ''' flush.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub


    ''' <summary>
    ''' Passes no parameters (Nothing) and calls the procedure named by SchemaStoredProcedure
    ''' followed by proc_dev_fac2_2000LoadAll, enclosed in square brackets. The Boolean result comes
    ''' straight from the base LoadFromSql.
    ''' </summary>
    Public Function LoadAll() As Boolean

        Dim parameters As ListDictionary = Nothing

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_dev_fac2_2000LoadAll]", parameters)

    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        ' The dictionary key is a freshly created SqlParameter, not a name string. The value is
        ' the Id argument to bind to it.
        parameters.Add(_dev_fac2_2000.Parameters.Id, Id)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_dev_fac2_2000LoadByPrimaryKey]", parameters)

    End Function

#Region "Parameters"
    ''' <summary>
    ''' Each property returns a new SqlParameter on every read. A SqlParameter can belong to only
    ''' one SqlParameterCollection at a time, and adding one that is already in another collection
    ''' throws. Fresh instances let the insert, update and delete commands and the where clauses
    ''' each own theirs. Being Protected, this class is visible to derived classes and to the nested
    ''' clause classes.
    ''' </summary>
    Protected Class Parameters

        Public Shared ReadOnly Property Id As SqlParameter
            Get
                ' The size is 0 because Int is fixed-length and needs no size.
                Return New SqlParameter("@Id", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Numero As SqlParameter
            Get
                ' Numero is fixed-width Char 12. SQL Server stores shorter values padded with
                ' trailing spaces to 12 characters.
                Return New SqlParameter("@Numero", SqlDbType.Char, 12)
            End Get
        End Property

        Public Shared ReadOnly Property Referencia As SqlParameter
            Get
                Return New SqlParameter("@Referencia", SqlDbType.Char, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Descripcion As SqlParameter
            Get
                ' Descripcion is VarChar 40. For string parameters with an explicit Size,
                ' SqlClient sends at most that many characters.
                Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
            End Get
        End Property

        Public Shared ReadOnly Property Valor As SqlParameter
            Get
                ' Valor, Cantidad, Descuento and Tarifaiva all use Decimal with size 0. No
                ' precision or scale is set on any of them here.
                Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Cantidad As SqlParameter
            Get
                Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Descuento As SqlParameter
            Get
                Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Tarifaiva As SqlParameter
            Get
                Return New SqlParameter("@Tarifaiva", SqlDbType.Decimal, 0)
            End Get
        End Property

        ''' <summary>
        ''' Ensamblado and Anulado are both sent as Int parameters, matching their Integer
        ''' properties.
        ''' </summary>
        Public Shared ReadOnly Property Ensamblado As SqlParameter
            Get
                Return New SqlParameter("@Ensamblado", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Anulado As SqlParameter
            Get
                Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
            End Get
        End Property

        ''' <summary>
        ''' Numeroremision and Numeropedido are variable-length VarChar 12, unlike Numero, which is
        ''' fixed Char 12.
        ''' </summary>
        Public Shared ReadOnly Property Numeroremision As SqlParameter
            Get
                Return New SqlParameter("@Numeroremision", SqlDbType.VarChar, 12)
            End Get
        End Property

        Public Shared ReadOnly Property Numeropedido As SqlParameter
            Get
                Return New SqlParameter("@Numeropedido", SqlDbType.VarChar, 12)
            End Get
        End Property

        ''' <summary>
        ''' Ccostos is fixed-width Char 20, the same type and size as Referencia.
        ''' </summary>
        Public Shared ReadOnly Property Ccostos As SqlParameter
            Get
                Return New SqlParameter("@Ccostos", SqlDbType.Char, 20)
            End Get
        End Property

        Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
            Get
                ' UNIDADMEDIDA is fixed-width Char 15. It is the last parameter CreateParameters
                ' adds.
                Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
            End Get
        End Property

    End Class
#End Region

#Region "ColumnNames"
    ''' <summary>
    ''' Holds the database column names. These are the keys the base getters and setters use and the
    ''' SourceColumn values the command parameters bind to. All of them are lower-case except
    ''' UNIDADMEDIDA.
    ''' </summary>
    Public Class ColumnNames

        Public Const Id As String = "id"
        Public Const Numero As String = "numero"
        Public Const Referencia As String = "referencia"
        Public Const Descripcion As String = "descripcion"
        Public Const Valor As String = "valor"
        Public Const Cantidad As String = "cantidad"
        Public Const Descuento As String = "descuento"
        Public Const Tarifaiva As String = "tarifaiva"
        Public Const Ensamblado As String = "ensamblado"
        Public Const Anulado As String = "anulado"
        Public Const Numeroremision As String = "numeroremision"
        Public Const Numeropedido As String = "numeropedido"
        Public Const Ccostos As String = "ccostos"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"


        ''' <summary>
        ''' Builds its table on the first call and keeps it afterwards. The lookup uses the
        ''' Hashtable's default string equality, which is case-sensitive: "cantidad" returns
        ''' "Cantidad", while "Cantidad" or any unknown name returns Nothing.
        ''' </summary>
        Public Shared Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then

                ht = New Hashtable

                ht(Id) = PropertyNames.Id
                ht(Numero) = PropertyNames.Numero
                ht(Referencia) = PropertyNames.Referencia
                ht(Descripcion) = PropertyNames.Descripcion
                ht(Valor) = PropertyNames.Valor
                ht(Cantidad) = PropertyNames.Cantidad
                ht(Descuento) = PropertyNames.Descuento
                ht(Tarifaiva) = PropertyNames.Tarifaiva
                ht(Ensamblado) = PropertyNames.Ensamblado
                ht(Anulado) = PropertyNames.Anulado
                ht(Numeroremision) = PropertyNames.Numeroremision
                ht(Numeropedido) = PropertyNames.Numeropedido
                ht(Ccostos) = PropertyNames.Ccostos
                ht(UNIDADMEDIDA) = PropertyNames.UNIDADMEDIDA

            End If

            ' A missing key gives Nothing from the Hashtable indexer. CType then passes Nothing
            ' through unchanged instead of throwing.
            Return CType(ht(columnName), String)

        End Function


        ''' <summary>
        ''' Shared by all instances and filled only once. It is a separate table from the one in
        ''' PropertyNames, even though both fields are named ht.
        ''' </summary>
        Private Shared ht As Hashtable = Nothing
    End Class
#End Region

#Region "PropertyNames"
    ''' <summary>
    ''' Holds the names of the typed properties below, which are the inverse of ColumnNames. For
    ''' most columns only the first letter's case differs.
    ''' </summary>
    Public Class PropertyNames

        Public Const Id As String = "Id"
        Public Const Numero As String = "Numero"
        Public Const Referencia As String = "Referencia"
        Public Const Descripcion As String = "Descripcion"
        Public Const Valor As String = "Valor"
        Public Const Cantidad As String = "Cantidad"
        Public Const Descuento As String = "Descuento"
        Public Const Tarifaiva As String = "Tarifaiva"
        Public Const Ensamblado As String = "Ensamblado"
        Public Const Anulado As String = "Anulado"
        Public Const Numeroremision As String = "Numeroremision"
        Public Const Numeropedido As String = "Numeropedido"
        Public Const Ccostos As String = "Ccostos"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"


        ''' <summary>
        ''' Works like ColumnNames.ToPropertyName in reverse: "Tarifaiva" maps to "tarifaiva", while
        ''' the column spelling "tarifaiva" is not a key here and returns Nothing.
        ''' </summary>
        Public Shared Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = New Hashtable

                ht(Id) = _dev_fac2_2000.ColumnNames.Id
                ht(Numero) = _dev_fac2_2000.ColumnNames.Numero
                ht(Referencia) = _dev_fac2_2000.ColumnNames.Referencia
                ht(Descripcion) = _dev_fac2_2000.ColumnNames.Descripcion
                ht(Valor) = _dev_fac2_2000.ColumnNames.Valor
                ht(Cantidad) = _dev_fac2_2000.ColumnNames.Cantidad
                ht(Descuento) = _dev_fac2_2000.ColumnNames.Descuento
                ht(Tarifaiva) = _dev_fac2_2000.ColumnNames.Tarifaiva
                ht(Ensamblado) = _dev_fac2_2000.ColumnNames.Ensamblado
                ht(Anulado) = _dev_fac2_2000.ColumnNames.Anulado
                ht(Numeroremision) = _dev_fac2_2000.ColumnNames.Numeroremision
                ht(Numeropedido) = _dev_fac2_2000.ColumnNames.Numeropedido
                ht(Ccostos) = _dev_fac2_2000.ColumnNames.Ccostos
                ht(UNIDADMEDIDA) = _dev_fac2_2000.ColumnNames.UNIDADMEDIDA

            End If

            ' Unknown or wrongly cased property names return Nothing rather than raising an error.
            Return CType(ht(propertyName), String)

        End Function


        Private Shared ht As Hashtable = Nothing
    End Class
#End Region

#Region "String Property Names"
    ''' <summary>
    ''' Names of the s_ string properties, each formed as s_ followed by the typed property name,
    ''' for example "s_Valor".
    ''' </summary>
    Public Class StringPropertyNames

        Public Const Id As String = "s_Id"
        Public Const Numero As String = "s_Numero"
        Public Const Referencia As String = "s_Referencia"
        Public Const Descripcion As String = "s_Descripcion"
        Public Const Valor As String = "s_Valor"
        Public Const Cantidad As String = "s_Cantidad"
        Public Const Descuento As String = "s_Descuento"
        Public Const Tarifaiva As String = "s_Tarifaiva"
        Public Const Ensamblado As String = "s_Ensamblado"
        Public Const Anulado As String = "s_Anulado"
        Public Const Numeroremision As String = "s_Numeroremision"
        Public Const Numeropedido As String = "s_Numeropedido"
        Public Const Ccostos As String = "s_Ccostos"
        Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"

    End Class
#End Region

#Region "String Properties"
    ''' <summary>
    ''' The getter returns String.Empty for a database null instead of calling GetIntegerAsString,
    ''' so callers can tell null apart from any number. In the setter, VB's string = treats Nothing
    ''' and "" as equal, so either value stores a database null.
    ''' </summary>
    Public Overridable Property s_Id() As String
        Get
            If Me.IsColumnNull(ColumnNames.Id) Then
                Return String.Empty
            Else
                Return Me.GetIntegerAsString(ColumnNames.Id)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Id)
            Else
                ' The base helper converts the text for the id column, and its result is assigned
                ' through the typed Id property. That property then writes the column with
                ' SetInteger.
                Me.Id = Me.SetIntegerAsString(ColumnNames.Id, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Numero is already text, so GetStringAsString and SetStringAsString carry the value through.
    ''' Only null handling differs from the typed Numero property: an empty string becomes a
    ''' database null.
    ''' </summary>
    Public Overridable Property s_Numero() As String
        Get
            If Me.IsColumnNull(ColumnNames.Numero) Then
                Return String.Empty
            Else
                Return Me.GetStringAsString(ColumnNames.Numero)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Numero)
            Else
                Me.Numero = Me.SetStringAsString(ColumnNames.Numero, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Referencia() As String
        Get
            If Me.IsColumnNull(ColumnNames.Referencia) Then
                Return String.Empty
            Else
                Return Me.GetStringAsString(ColumnNames.Referencia)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Referencia)
            Else
                Me.Referencia = Me.SetStringAsString(ColumnNames.Referencia, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Descripcion() As String
        Get
            If Me.IsColumnNull(ColumnNames.Descripcion) Then
                Return String.Empty
            Else
                Return Me.GetStringAsString(ColumnNames.Descripcion)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Descripcion)
            Else
                Me.Descripcion = Me.SetStringAsString(ColumnNames.Descripcion, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal columns go through GetDecimalAsString and SetDecimalAsString. Clearing the text, for
    ''' example setting s_Valor to "", stores null rather than zero.
    ''' </summary>
    Public Overridable Property s_Valor() As String
        Get
            If Me.IsColumnNull(ColumnNames.Valor) Then
                Return String.Empty
            Else
                Return Me.GetDecimalAsString(ColumnNames.Valor)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Valor)
            Else
                Me.Valor = Me.SetDecimalAsString(ColumnNames.Valor, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Cantidad() As String
        Get
            If Me.IsColumnNull(ColumnNames.Cantidad) Then
                Return String.Empty
            Else
                Return Me.GetDecimalAsString(ColumnNames.Cantidad)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Cantidad)
            Else
                Me.Cantidad = Me.SetDecimalAsString(ColumnNames.Cantidad, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Descuento() As String
        Get
            If Me.IsColumnNull(ColumnNames.Descuento) Then
                Return String.Empty
            Else
                Return Me.GetDecimalAsString(ColumnNames.Descuento)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Descuento)
            Else
                Me.Descuento = Me.SetDecimalAsString(ColumnNames.Descuento, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Tarifaiva() As String
        Get
            If Me.IsColumnNull(ColumnNames.Tarifaiva) Then
                Return String.Empty
            Else
                Return Me.GetDecimalAsString(ColumnNames.Tarifaiva)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Tarifaiva)
            Else
                Me.Tarifaiva = Me.SetDecimalAsString(ColumnNames.Tarifaiva, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer column handled like s_Id. The converted value ends up in the column through the
    ''' typed Ensamblado property.
    ''' </summary>
    Public Overridable Property s_Ensamblado() As String
        Get
            If Me.IsColumnNull(ColumnNames.Ensamblado) Then
                Return String.Empty
            Else
                Return Me.GetIntegerAsString(ColumnNames.Ensamblado)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Ensamblado)
            Else
                Me.Ensamblado = Me.SetIntegerAsString(ColumnNames.Ensamblado, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' An empty or Nothing value stores a database null for anulado. Any other text is converted
    ''' and written through the typed Anulado property.
    ''' </summary>
    Public Overridable Property s_Anulado() As String
        Get
            If Me.IsColumnNull(ColumnNames.Anulado) Then
                Return String.Empty
            Else
                Return Me.GetIntegerAsString(ColumnNames.Anulado)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Anulado)
            Else
                Me.Anulado = Me.SetIntegerAsString(ColumnNames.Anulado, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Numeroremision() As String
        Get
            If Me.IsColumnNull(ColumnNames.Numeroremision) Then
                Return String.Empty
            Else
                Return Me.GetStringAsString(ColumnNames.Numeroremision)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Numeroremision)
            Else
                Me.Numeroremision = Me.SetStringAsString(ColumnNames.Numeroremision, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Numeropedido() As String
        Get
            If Me.IsColumnNull(ColumnNames.Numeropedido) Then
                Return String.Empty
            Else
                Return Me.GetStringAsString(ColumnNames.Numeropedido)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Numeropedido)
            Else
                Me.Numeropedido = Me.SetStringAsString(ColumnNames.Numeropedido, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Ccostos() As String
        Get
            If Me.IsColumnNull(ColumnNames.Ccostos) Then
                Return String.Empty
            Else
                Return Me.GetStringAsString(ColumnNames.Ccostos)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.Ccostos)
            Else
                Me.Ccostos = Me.SetStringAsString(ColumnNames.Ccostos, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the last string property. Because the column and property share the same upper-case
    ''' name, the s_ prefix is the only naming difference here.
    ''' </summary>
    Public Overridable Property s_UNIDADMEDIDA() As String
        Get
            If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
                Return String.Empty
            Else
                Return Me.GetStringAsString(ColumnNames.UNIDADMEDIDA)
            End If
        End Get
        Set
            If String.Empty = Value Then
                Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
            Else
                Me.UNIDADMEDIDA = Me.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
            End If
        End Set
    End Property


#End Region

#Region "Properties"
    ''' <summary>
    ''' The typed properties read with no null check of their own. The s_ counterparts are the ones
    ''' that test IsColumnNull first.
    ''' </summary>
    Public Overridable Property Id As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Id)
        End Get
        Set
            MyBase.SetInteger(ColumnNames.Id, Value)
        End Set
    End Property

    ''' <summary>
    ''' This writes the text as given, with no translation of "" to null. Only s_Numero maps an
    ''' empty value to a database null.
    ''' </summary>
    Public Overridable Property Numero As String
        Get
            Return MyBase.GetString(ColumnNames.Numero)
        End Get
        Set
            MyBase.SetString(ColumnNames.Numero, Value)
        End Set
    End Property

    Public Overridable Property Referencia As String
        Get
            Return MyBase.GetString(ColumnNames.Referencia)
        End Get
        Set
            MyBase.SetString(ColumnNames.Referencia, Value)
        End Set
    End Property

    Public Overridable Property Descripcion As String
        Get
            Return MyBase.GetString(ColumnNames.Descripcion)
        End Get
        Set
            MyBase.SetString(ColumnNames.Descripcion, Value)
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the valor column as Decimal through the base GetDecimal and SetDecimal. The
    ''' s_Valor setter also ends up here.
    ''' </summary>
    Public Overridable Property Valor As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Valor)
        End Get
        Set
            MyBase.SetDecimal(ColumnNames.Valor, Value)
        End Set
    End Property

    Public Overridable Property Cantidad As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Cantidad)
        End Get
        Set
            MyBase.SetDecimal(ColumnNames.Cantidad, Value)
        End Set
    End Property

    Public Overridable Property Descuento As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Descuento)
        End Get
        Set
            MyBase.SetDecimal(ColumnNames.Descuento, Value)
        End Set
    End Property

    Public Overridable Property Tarifaiva As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Tarifaiva)
        End Get
        Set
            MyBase.SetDecimal(ColumnNames.Tarifaiva, Value)
        End Set
    End Property

    ''' <summary>
    ''' Stored as Integer. The matching parameter in Parameters is Int, so the two agree on type.
    ''' </summary>
    Public Overridable Property Ensamblado As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Ensamblado)
        End Get
        Set
            MyBase.SetInteger(ColumnNames.Ensamblado, Value)
        End Set
    End Property

    Public Overridable Property Anulado As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Anulado)
        End Get
        Set
            MyBase.SetInteger(ColumnNames.Anulado, Value)
        End Set
    End Property

    Public Overridable Property Numeroremision As String
        Get
            Return MyBase.GetString(ColumnNames.Numeroremision)
        End Get
        Set
            MyBase.SetString(ColumnNames.Numeroremision, Value)
        End Set
    End Property

    Public Overridable Property Numeropedido As String
        Get
            Return MyBase.GetString(ColumnNames.Numeropedido)
        End Get
        Set
            MyBase.SetString(ColumnNames.Numeropedido, Value)
        End Set
    End Property

    Public Overridable Property Ccostos As String
        Get
            Return MyBase.GetString(ColumnNames.Ccostos)
        End Get
        Set
            MyBase.SetString(ColumnNames.Ccostos, Value)
        End Set
    End Property

    ''' <summary>
    ''' Backed by the Char 15 column. Text written here goes to the row through the base SetString.
    ''' </summary>
    Public Overridable Property UNIDADMEDIDA As String
        Get
            Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
        End Get
        Set
            MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
        End Set
    End Property


#End Region

    Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_dev_fac2_2000Insert]"

        CreateParameters(cmd)

        Dim p As SqlParameter
        ' Parameters.Id builds a throwaway parameter here just for its name, "@Id". The one
        ' actually on the command is found by that name.
        p = cmd.Parameters(Parameters.Id.ParameterName)
        p.Direction = ParameterDirection.Output


        Return cmd

    End Function

    Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_dev_fac2_2000Update]"

        ' Unlike the insert command, nothing is switched to output here, so every parameter is
        ' input-only.
        CreateParameters(cmd)


        Return cmd

    End Function

    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_dev_fac2_2000Delete]"

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current


        Return cmd

    End Function

    ''' <summary>
    ''' Adds one parameter per column, fourteen in all, each bound to its column through
    ''' SourceColumn and reading the Current row version. For a stored-procedure command, SqlClient
    ''' passes parameters by name, so these names must match the procedure's parameters; the order
    ''' they are added in does not matter.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)

        Dim p As SqlParameter

        ' Id is added as an ordinary input like the rest. GetInsertCommand later looks it up by
        ' name and switches it to output.
        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Numero)
        p.SourceColumn = ColumnNames.Numero
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Referencia)
        p.SourceColumn = ColumnNames.Referencia
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Descripcion)
        p.SourceColumn = ColumnNames.Descripcion
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Valor)
        p.SourceColumn = ColumnNames.Valor
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Cantidad)
        p.SourceColumn = ColumnNames.Cantidad
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Descuento)
        p.SourceColumn = ColumnNames.Descuento
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Tarifaiva)
        p.SourceColumn = ColumnNames.Tarifaiva
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Ensamblado)
        p.SourceColumn = ColumnNames.Ensamblado
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Anulado)
        p.SourceColumn = ColumnNames.Anulado
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Numeroremision)
        p.SourceColumn = ColumnNames.Numeroremision
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Numeropedido)
        p.SourceColumn = ColumnNames.Numeropedido
        p.SourceVersion = DataRowVersion.Current


        p = cmd.Parameters.Add(Parameters.Ccostos)
        p.SourceColumn = ColumnNames.Ccostos
        p.SourceVersion = DataRowVersion.Current


        ' This is the last parameter added. New columns need an entry here, in Parameters, and in
        ' both name classes to take part in inserts and updates.
        p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
        p.SourceColumn = ColumnNames.UNIDADMEDIDA
        p.SourceVersion = DataRowVersion.Current


    End Sub

End Class
