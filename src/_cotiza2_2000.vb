Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Base entity for the cotiza2_2000 table. It is MustInherit, so a concrete subclass supplies the
''' instances. Each column shows up in many places that have to stay in step. WhereClause and
''' AggregateClause each hold a property, a cached field, a reset line and a TearOff property per
''' column. There are also Parameters, ColumnNames, PropertyNames, both lookup tables,
''' StringPropertyNames, the typed and string properties, and CreateParameters. A column left out of
''' any one of them breaks filtering, aggregation or saving for that column only.
''' </summary>
Public MustInherit Class _cotiza2_2000
    Inherits SqlClientEntity

    ''' <summary>
    ''' Both names are set to the table text cotiza2_2000. The stored procedure names in LoadAll,
    ''' LoadByPrimaryKey and the three command builders repeat that text after a
    ''' SchemaStoredProcedure prefix. The table name therefore appears in two kinds of place, these
    ''' two assignments and each procedure string, and a rename has to touch every one of them.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "cotiza2_2000"
        Me.MappingName = "cotiza2_2000"
    End Sub

    ''' <summary>
    ''' The override only forwards to the base. This class gives a new row no column defaults of its
    ''' own, so every column keeps whatever the base gives it until a typed or s_ property sets a
    ''' value.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    Public Overrides Sub FlushData()
        ' Dropping both cached clauses makes the next read of Where or Aggregate build a fresh
        ' clause. Parameters cached for an earlier query are then not handed back after the flush.
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        ' Only the two clause caches are dropped before the base flush. The Shared lookup tables
        ' inside ColumnNames and PropertyNames are left alone, and they go on serving every
        ' instance of this class for the rest of the process.
        MyBase.FlushData()
    End Sub

	#Region "Where Clause"
		
    ''' <summary>
    ''' Holds one cached WhereParameter per column and a single TearOff factory. It reaches the
    ''' query only through _entity.Query, so a clause is bound to the entity given to its
    ''' constructor and only ever adds conditions to that entity's query.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The parameter is typed BusinessEntity, not this class, so the clause uses only the Query
        ''' member the base type offers. Nothing checks for Nothing here. A clause built with no
        ''' entity fails with a NullReferenceException on the first TearOff property read, because
        ''' that read goes through _entity.Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Each read of a TearOff property builds a new parameter and registers it with the query.
        ''' TearOff is therefore the way to put two conditions on one column, for example reading
        ''' TearOff.Valor twice for a lower and an upper bound. The named properties of this class
        ''' keep only the first parameter they get from here.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                ' The factory is created once per clause and keeps only a back reference to this
                ' clause. Reusing it never reuses parameters, because each of its property reads
                ' builds a new one.
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        ''' <summary>
        ''' The first read creates the parameter and registers it. Later reads return that same
        ''' object and register nothing, so using Where.Id twice still gives one condition. Setting
        ''' a value on it a second time replaces the first value instead of adding another
        ''' condition.
        ''' </summary>
        Public ReadOnly Property Id() As WhereParameter
            Get
                If _Id_W Is Nothing Then
                    ' The first read goes through TearOff, which builds and registers the
                    ' parameter in one step. The cache field is filled only from such a read, so
                    ' it never holds a parameter the query was not given.
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        ''' <summary>
        ''' Both halves of this reset are needed. Clearing only the cached fields would leave the
        ''' old conditions in the query. Flushing only the query would leave these properties
        ''' handing back parameters the query no longer holds, so values set on them would change
        ''' nothing. A column added to this class has to be cleared here as well, or its old
        ''' parameter survives the reset.
        ''' </summary>
        Public Sub WhereClauseReset()

            _Id_W = Nothing
            _Numero_W = Nothing
            _Referencia_W = Nothing
            _Descripcion_W = Nothing
            _Valor_W = Nothing
            _Descuento_W = Nothing
            _Cantidad_W = Nothing
            _Tarifaiva_W = Nothing
            _Ensamblado_W = Nothing
            _Anulado_W = Nothing
            _Ccostos_W = Nothing
            _POTKVA_W = Nothing
            _VOLTPR_W = Nothing
            _VOLTSEC_W = Nothing
            _FASES_W = Nothing
            _HZ_W = Nothing
            _TIPO_W = Nothing
            _UNIDADMEDIDA_W = Nothing
            ' TearOff parameters never pass through the fields cleared above. This query-level
            ' flush is therefore the only step of the reset that reaches conditions added by
            ' reading TearOff directly.
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' Numero uses the same first-read caching as Id. Reading Where.Numero from two places in
        ''' calling code reaches one condition, while reading Where.TearOff.Numero twice registers
        ''' two separate conditions on numero.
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
        ''' The cached Valor parameter can carry only one operand and one comparison value. A second
        ''' condition on valor in the same query has to come from TearOff, as the TearOff property
        ''' above explains.
        ''' </summary>
        Public ReadOnly Property Valor() As WhereParameter
            Get
                If _Valor_W Is Nothing Then
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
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

        Public ReadOnly Property Cantidad() As WhereParameter
            Get
                If _Cantidad_W Is Nothing Then
                    _Cantidad_W = TearOff.Cantidad
                End If
                Return _Cantidad_W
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
        ''' Anulado is an Int column, and the parameter handed back here carries the Int type from
        ''' Parameters.Anulado. The column name comes from ColumnNames.Anulado, which is "anulado".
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

        Public ReadOnly Property POTKVA() As WhereParameter
            Get
                If _POTKVA_W Is Nothing Then
                    _POTKVA_W = TearOff.POTKVA
                End If
                Return _POTKVA_W
            End Get
        End Property

        Public ReadOnly Property VOLTPR() As WhereParameter
            Get
                If _VOLTPR_W Is Nothing Then
                    _VOLTPR_W = TearOff.VOLTPR
                End If
                Return _VOLTPR_W
            End Get
        End Property

        Public ReadOnly Property VOLTSEC() As WhereParameter
            Get
                If _VOLTSEC_W Is Nothing Then
                    _VOLTSEC_W = TearOff.VOLTSEC
                End If
                Return _VOLTSEC_W
            End Get
        End Property

        Public ReadOnly Property FASES() As WhereParameter
            Get
                If _FASES_W Is Nothing Then
                    _FASES_W = TearOff.FASES
                End If
                Return _FASES_W
            End Get
        End Property

        Public ReadOnly Property HZ() As WhereParameter
            Get
                If _HZ_W Is Nothing Then
                    _HZ_W = TearOff.HZ
                End If
                Return _HZ_W
            End Get
        End Property

        Public ReadOnly Property TIPO() As WhereParameter
            Get
                If _TIPO_W Is Nothing Then
                    _TIPO_W = TearOff.TIPO
                End If
                Return _TIPO_W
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

        ''' <summary>
        ''' There is one cache field per column, and each starts at Nothing. The first read of a
        ''' property is what puts that column's condition into the query. A column whose property is
        ''' never read registers nothing from this class.
        ''' </summary>
        Private _Id_W As WhereParameter = Nothing
        Private _Numero_W As WhereParameter = Nothing
        Private _Referencia_W As WhereParameter = Nothing
        Private _Descripcion_W As WhereParameter = Nothing
        Private _Valor_W As WhereParameter = Nothing
        Private _Descuento_W As WhereParameter = Nothing
        Private _Cantidad_W As WhereParameter = Nothing
        Private _Tarifaiva_W As WhereParameter = Nothing
        Private _Ensamblado_W As WhereParameter = Nothing
        Private _Anulado_W As WhereParameter = Nothing
        Private _Ccostos_W As WhereParameter = Nothing
        Private _POTKVA_W As WhereParameter = Nothing
        Private _VOLTPR_W As WhereParameter = Nothing
        Private _VOLTSEC_W As WhereParameter = Nothing
        Private _FASES_W As WhereParameter = Nothing
        Private _HZ_W As WhereParameter = Nothing
        Private _TIPO_W As WhereParameter = Nothing
        Private _UNIDADMEDIDA_W As WhereParameter = Nothing

        ''' <summary>
        ''' The factory keeps no state apart from the clause reference. Each property pairs a
        ''' ColumnNames constant with a fresh object from Parameters, so the column name, SQL type
        ''' and size of every condition come from those two classes and nowhere else.
        ''' </summary>
        Public Class TearOffWhereParameter

            ''' <summary>
            ''' The clause passed in is stored as given. Every property of this factory later goes
            ''' through clause._entity.Query, so this object adds conditions only to the entity that
            ''' owns that clause.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
        Public ReadOnly Property Id() As WhereParameter
            Get
                ' Every condition built here starts with the Equal operand, whatever the column
                ' type.
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
                ' The parameter joins the query when it is read, before it has a value. A
                ' condition that is read but never given a value stays in the query until
                ' WhereClauseReset runs.
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Numero() As WhereParameter
            Get
                ' The condition takes its SqlParameter from Parameters.Numero, so it carries that
                ' definition's Char type and size 12. Editing the definition in Parameters changes
                ' the filter parameter as well as the insert and update parameters, because all of
                ' them read the same getter.
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Referencia() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Descripcion() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Valor() As WhereParameter
            Get
                ' Parameters.Valor is Decimal with size 0, and no precision or scale is set on it
                ' here or in Parameters. This factory only wraps the SqlParameter and adds the
                ' Equal operand.
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Descuento() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Cantidad() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Tarifaiva() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Ensamblado() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Ensamblado, Parameters.Ensamblado, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Anulado() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Ccostos() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property POTKVA() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.POTKVA, Parameters.POTKVA, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property VOLTPR() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.VOLTPR, Parameters.VOLTPR, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property VOLTSEC() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.VOLTSEC, Parameters.VOLTSEC, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property FASES() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.FASES, Parameters.FASES, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property HZ() As WhereParameter
            Get
                ' HZ is a Decimal column, and its column name and property name are the same
                ' upper-case text. Either constant would give "HZ" here, but the code uses
                ' ColumnNames.HZ, in the same way as every other property of this factory.
                Dim where As WhereParameter = New WhereParameter(ColumnNames.HZ, Parameters.HZ, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property TIPO() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.TIPO, Parameters.TIPO, WhereParameter.Operand.Equal)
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


            ''' <summary>
            ''' The back reference is set only by the constructor and is never replaced. Code in
            ''' this nested class can read _clause._entity even though _entity is Private, because a
            ''' nested type may use the private members of the type that contains it.
            ''' </summary>
            Private _clause as WhereClause
        End Class

        ''' <summary>
        ''' This is the entity whose Query receives every where parameter made through this clause.
        ''' It is set once, in the constructor.
        ''' </summary>
        Private _entity As BusinessEntity
        ''' <summary>
        ''' This field stays Nothing until TearOff is first read. The named properties read TearOff,
        ''' so any of them can be the first to create the factory.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter

    End Class

    ''' <summary>
    ''' Where is created on first read and kept per entity until FlushData clears it. Conditions set
    ''' through it pile up across calls until WhereClauseReset or FlushData.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If Me._whereClause Is Nothing Then
                ' Me is passed as the entity, so conditions go into this instance's Query. Two
                ' entity objects never share a WhereClause, and conditions set on one do not
                ' appear in the other's queries.
                Me._whereClause = New WhereClause(Me)
            End If

            Return Me._whereClause
        End Get
    End Property

    Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' This class works the same way as WhereClause, with one cached AggregateParameter per column,
    ''' a TearOff factory and a reset. Its reset clears only aggregate state and WhereClauseReset
    ''' clears only where state, so clearing one leaves the other clause's cached parameters in
    ''' place.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            ' As in WhereClause, the entity is stored without a Nothing check, and every aggregate
            ' parameter is added to this entity's Query.
            Me._entity = entity
        End Sub
		
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    ' One factory serves all reads of this clause. It holds only the clause
                    ' reference, so each property read on it still yields a new
                    ' AggregateParameter.
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Public ReadOnly Property Id() As AggregateParameter
            Get
                If _Id_W Is Nothing Then
                    ' The first read of Aggregate.Id registers one aggregate column for id, and
                    ' later reads return that same object until AggregateClauseReset clears the
                    ' field.
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        ''' <summary>
        ''' This follows the same rule as WhereClauseReset. The cached fields and the query's
        ''' aggregate list must be cleared together, or cached properties return parameters the
        ''' query has dropped.
        ''' </summary>
        Public Sub AggregateClauseReset()

        ' These fields keep the _W suffix used in WhereClause even though they hold
        ' AggregateParameter objects. They are private to AggregateClause and are separate from
        ' the WhereClause fields of the same names, so clearing them leaves any cached where
        ' conditions in place.
        _Id_W = Nothing
        _Numero_W = Nothing
        _Referencia_W = Nothing
        _Descripcion_W = Nothing
        _Valor_W = Nothing
        _Descuento_W = Nothing
        _Cantidad_W = Nothing
        _Tarifaiva_W = Nothing
        _Ensamblado_W = Nothing
        _Anulado_W = Nothing
        _Ccostos_W = Nothing
        _POTKVA_W = Nothing
        _VOLTPR_W = Nothing
        _VOLTSEC_W = Nothing
        _FASES_W = Nothing
        _HZ_W = Nothing
        _TIPO_W = Nothing
        _UNIDADMEDIDA_W = Nothing
            ' As in WhereClauseReset, this query-level flush is the only step of the reset that
            ' reaches aggregate columns added by reading TearOff directly.
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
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
                    ' Valor uses the same cache-on-first-read pattern as the other columns. The
                    ' returned parameter stays registered in the query's aggregate list until
                    ' AggregateClauseReset or FlushData runs.
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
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

        Public ReadOnly Property Cantidad() As AggregateParameter
            Get
                If _Cantidad_W Is Nothing Then
                    _Cantidad_W = TearOff.Cantidad
                End If
                Return _Cantidad_W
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

        Public ReadOnly Property Ccostos() As AggregateParameter
            Get
                If _Ccostos_W Is Nothing Then
                    _Ccostos_W = TearOff.Ccostos
                End If
                Return _Ccostos_W
            End Get
        End Property

        Public ReadOnly Property POTKVA() As AggregateParameter
            Get
                If _POTKVA_W Is Nothing Then
                    ' POTKVA keeps the same upper-case text for its column and its property, so
                    ' the aggregate refers to the column "POTKVA".
                    _POTKVA_W = TearOff.POTKVA
                End If
                Return _POTKVA_W
            End Get
        End Property

        Public ReadOnly Property VOLTPR() As AggregateParameter
            Get
                If _VOLTPR_W Is Nothing Then
                    _VOLTPR_W = TearOff.VOLTPR
                End If
                Return _VOLTPR_W
            End Get
        End Property

        Public ReadOnly Property VOLTSEC() As AggregateParameter
            Get
                If _VOLTSEC_W Is Nothing Then
                    _VOLTSEC_W = TearOff.VOLTSEC
                End If
                Return _VOLTSEC_W
            End Get
        End Property

        Public ReadOnly Property FASES() As AggregateParameter
            Get
                If _FASES_W Is Nothing Then
                    _FASES_W = TearOff.FASES
                End If
                Return _FASES_W
            End Get
        End Property

        Public ReadOnly Property HZ() As AggregateParameter
            Get
                If _HZ_W Is Nothing Then
                    _HZ_W = TearOff.HZ
                End If
                Return _HZ_W
            End Get
        End Property

        Public ReadOnly Property TIPO() As AggregateParameter
            Get
                If _TIPO_W Is Nothing Then
                    _TIPO_W = TearOff.TIPO
                End If
                Return _TIPO_W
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

        ''' <summary>
        ''' One cache field exists per column, all starting at Nothing. An aggregate column enters
        ''' the query only when its property, or TearOff, is read.
        ''' </summary>
        Private _Id_W As AggregateParameter = Nothing
        Private _Numero_W As AggregateParameter = Nothing
        Private _Referencia_W As AggregateParameter = Nothing
        Private _Descripcion_W As AggregateParameter = Nothing
        Private _Valor_W As AggregateParameter = Nothing
        Private _Descuento_W As AggregateParameter = Nothing
        Private _Cantidad_W As AggregateParameter = Nothing
        Private _Tarifaiva_W As AggregateParameter = Nothing
        Private _Ensamblado_W As AggregateParameter = Nothing
        Private _Anulado_W As AggregateParameter = Nothing
        Private _Ccostos_W As AggregateParameter = Nothing
        Private _POTKVA_W As AggregateParameter = Nothing
        Private _VOLTPR_W As AggregateParameter = Nothing
        Private _VOLTSEC_W As AggregateParameter = Nothing
        Private _FASES_W As AggregateParameter = Nothing
        Private _HZ_W As AggregateParameter = Nothing
        Private _TIPO_W As AggregateParameter = Nothing
        Private _UNIDADMEDIDA_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Unlike the where factory, these getters pass no operand. Each AggregateParameter is
        ''' built from just the column name and a fresh SqlParameter, and it is registered with
        ''' AddAggregateParameter rather than with the where list.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
	
        Public ReadOnly Property Id() As AggregateParameter
            Get
                ' Aggregate parameters are registered on read, just like where parameters. Each
                ' TearOff read adds one more aggregate column to the query, while Aggregate.Valor
                ' and the other named properties add theirs only once.
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Numero() As AggregateParameter
            Get
                ' The local is named where even though it holds an AggregateParameter. It exists
                ' only inside this getter, so the name has no effect outside it.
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
                ' The aggregate refers to the table column "valor" through ColumnNames, not to the
                ' property name Valor, and it takes its Decimal typing from Parameters.Valor.
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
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

        Public ReadOnly Property Cantidad() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad, Parameters.Cantidad)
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

        Public ReadOnly Property Ccostos() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ccostos, Parameters.Ccostos)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property POTKVA() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.POTKVA, Parameters.POTKVA)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property VOLTPR() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VOLTPR, Parameters.VOLTPR)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property VOLTSEC() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VOLTSEC, Parameters.VOLTSEC)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property FASES() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FASES, Parameters.FASES)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property HZ() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.HZ, Parameters.HZ)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property TIPO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TIPO, Parameters.TIPO)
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


            ''' <summary>
            ''' This reference is set only in the constructor. Like the where factory, this class
            ''' reaches the private _entity of AggregateClause because it is nested inside that
            ''' class.
            ''' </summary>
            Private _clause as AggregateClause
        End Class

        ''' <summary>
        ''' This is the entity whose Query receives every aggregate column made through this clause.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter

    End Class

    ''' <summary>
    ''' Aggregate is created on first read and kept per entity until FlushData clears it. Aggregate
    ''' columns pile up until AggregateClauseReset or FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If Me._aggregateClause Is Nothing Then
                ' Me is passed, so aggregate columns are added to this instance's query only. Each
                ' entity object builds its own AggregateClause on first use.
                Me._aggregateClause = New AggregateClause(Me)
            End If

            Return Me._aggregateClause
        End Get
    End Property

    Private _aggregateClause As AggregateClause = Nothing
#End Region	

    ''' <summary>
    ''' This runs the LoadAll procedure with no arguments. Conditions built through Where and
    ''' Aggregate are not used by this call.
    ''' </summary>
    Public Function LoadAll() As Boolean

        ' Nothing is passed instead of an empty ListDictionary, so the call supplies no arguments
        ' to the procedure.
        Dim parameters As ListDictionary = Nothing

        ' The Boolean from LoadFromSql is returned unchanged. This method adds no check of its own
        ' on how many rows came back.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_cotiza2_2000LoadAll]", parameters, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Unlike LoadAll, this function is Overridable, so a subclass can change how a single row is
    ''' fetched by key.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        ' The local variable parameters and the class Parameters are the same identifier, because
        ' Visual Basic ignores case. That is why the class is reached through the full name
        ' _cotiza2_2000.Parameters here. The key is a fresh Int SqlParameter named @Id, and the
        ' ListDictionary pairs that object with the Integer argument.
        parameters.Add(_cotiza2_2000.Parameters.Id, Id)

        ' The procedure name is built in the same way as in LoadAll, with the
        ' SchemaStoredProcedure text placed inside the brackets before the procedure's own name.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_cotiza2_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function

    #Region "Parameters"
    ''' <summary>
    ''' This class is Protected, so only this class, its nested classes and subclasses build these
    ''' parameters.
    ''' </summary>
    Protected class Parameters 
		
        Public Shared ReadOnly Property Id As SqlParameter
            Get
                ' Each read returns a new SqlParameter. ADO.NET does not allow one SqlParameter
                ' instance to sit in two parameter collections. These must therefore stay getters
                ' that build a fresh object, and must not become shared fields.
                Return New SqlParameter("@Id", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Numero As SqlParameter
            Get
                ' The size caps what is sent. A Numero longer than 12 characters is cut to 12 by
                ' the parameter before it reaches the procedure. The same holds for every Char and
                ' VarChar size below.
                Return New SqlParameter("@Numero", SqlDbType.Char, 12)
            End Get
        End Property

        Public Shared ReadOnly Property Referencia As SqlParameter
            Get
                ' Referencia is a Char parameter of size 20. Its size is independent of the other
                ' text parameters, so each entry here has to be kept in step with its own column.
                Return New SqlParameter("@Referencia", SqlDbType.Char, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Descripcion As SqlParameter
            Get
                ' Descripcion and Ccostos are the only VarChar parameters; every other text
                ' parameter in this class is Char. The size of 40 here applies to Descripcion
                ' alone.
                Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
            End Get
        End Property

        Public Shared ReadOnly Property Valor As SqlParameter
            Get
                ' The size argument is 0 for every Decimal and Int entry. It matters only for the
                ' Char and VarChar entries, where it sets the length sent.
                Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Descuento As SqlParameter
            Get
                Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Cantidad As SqlParameter
            Get
                Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Tarifaiva As SqlParameter
            Get
                Return New SqlParameter("@Tarifaiva", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Ensamblado As SqlParameter
            Get
                ' Ensamblado and Anulado are Int parameters, matching typed properties declared As
                ' Integer. Their s_ forms turn text into Integer through SetIntegerAsString.
                Return New SqlParameter("@Ensamblado", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Anulado As SqlParameter
            Get
                Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Ccostos As SqlParameter
            Get
                ' Ccostos is VarChar of size 20, while Referencia, which also has size 20, is
                ' Char. The two must not be changed together by mistake.
                Return New SqlParameter("@Ccostos", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property POTKVA As SqlParameter
            Get
                Return New SqlParameter("@POTKVA", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property VOLTPR As SqlParameter
            Get
                Return New SqlParameter("@VOLTPR", SqlDbType.Char, 15)
            End Get
        End Property

        Public Shared ReadOnly Property VOLTSEC As SqlParameter
            Get
                Return New SqlParameter("@VOLTSEC", SqlDbType.Char, 15)
            End Get
        End Property

        Public Shared ReadOnly Property FASES As SqlParameter
            Get
                ' FASES and HZ are Decimal parameters, and their typed properties are Decimal too.
                ' A value such as 3 set through FASES is therefore sent as a decimal number.
                Return New SqlParameter("@FASES", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property HZ As SqlParameter
            Get
                Return New SqlParameter("@HZ", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property TIPO As SqlParameter
            Get
                ' TIPO is Char of size 40, the same width as Descripcion but a different
                ' SqlDbType.
                Return New SqlParameter("@TIPO", SqlDbType.Char, 40)
            End Get
        End Property

        Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
            Get
                ' This is the last parameter definition. Any column added to the entity needs an
                ' entry here as well as in CreateParameters and in both TearOff factories.
                Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
            End Get
        End Property

End Class
    #End Region	

    #Region "ColumnNames"
    ''' <summary>
    ''' These are the names as they appear in the table. The first eleven are lower case while their
    ''' property names are capitalized; for example, column "valor" belongs to property Valor. The
    ''' transformer columns use the same upper-case text in both.
    ''' </summary>
    Public class ColumnNames
        
        ''' <summary>
        ''' These are Const values, so Visual Basic copies them into the code that uses them. If one
        ''' changes, the code that refers to it has to be rebuilt before it sees the new text.
        ''' </summary>
        Public Const Id As String = "id"
        Public Const Numero As String = "numero"
        Public Const Referencia As String = "referencia"
        Public Const Descripcion As String = "descripcion"
        Public Const Valor As String = "valor"
        Public Const Descuento As String = "descuento"
        Public Const Cantidad As String = "cantidad"
        Public Const Tarifaiva As String = "tarifaiva"
        Public Const Ensamblado As String = "ensamblado"
        Public Const Anulado As String = "anulado"
        Public Const Ccostos As String = "ccostos"
        Public Const POTKVA As String = "POTKVA"
        Public Const VOLTPR As String = "VOLTPR"
        Public Const VOLTSEC As String = "VOLTSEC"
        Public Const FASES As String = "FASES"
        Public Const HZ As String = "HZ"
        Public Const TIPO As String = "TIPO"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"

        ''' <summary>
        ''' An unknown name returns Nothing rather than raising an error. Hashtable keys are
        ''' compared case-sensitively, so "valor" is found here but "Valor" is not.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
            
                ' The table is built on the first call. Because ht is Shared, every instance uses
                ' it for the rest of the process.
                ht = new Hashtable
                
                ' Keys are the ColumnNames constants and values are the PropertyNames constants.
                ' For example, "tarifaiva" maps to "Tarifaiva", and "POTKVA" maps to itself.
                ht(Id) = _cotiza2_2000.PropertyNames.Id
                ht(Numero) = _cotiza2_2000.PropertyNames.Numero
                ht(Referencia) = _cotiza2_2000.PropertyNames.Referencia
                ht(Descripcion) = _cotiza2_2000.PropertyNames.Descripcion
                ht(Valor) = _cotiza2_2000.PropertyNames.Valor
                ht(Descuento) = _cotiza2_2000.PropertyNames.Descuento
                ht(Cantidad) = _cotiza2_2000.PropertyNames.Cantidad
                ht(Tarifaiva) = _cotiza2_2000.PropertyNames.Tarifaiva
                ht(Ensamblado) = _cotiza2_2000.PropertyNames.Ensamblado
                ht(Anulado) = _cotiza2_2000.PropertyNames.Anulado
                ht(Ccostos) = _cotiza2_2000.PropertyNames.Ccostos
                ht(POTKVA) = _cotiza2_2000.PropertyNames.POTKVA
                ht(VOLTPR) = _cotiza2_2000.PropertyNames.VOLTPR
                ht(VOLTSEC) = _cotiza2_2000.PropertyNames.VOLTSEC
                ht(FASES) = _cotiza2_2000.PropertyNames.FASES
                ht(HZ) = _cotiza2_2000.PropertyNames.HZ
                ht(TIPO) = _cotiza2_2000.PropertyNames.TIPO
                ht(UNIDADMEDIDA) = _cotiza2_2000.PropertyNames.UNIDADMEDIDA

            End If
            
            ' A columnName of Nothing is not treated as an unknown name. The Hashtable indexer
            ' raises ArgumentNullException for a null key, so callers must pass a string.
            Return CType(ht(columnName), String)
            
        End Function

        ''' <summary>
        ''' This table belongs to ColumnNames alone. PropertyNames keeps its own Shared table, so
        ''' each lookup direction is filled on the first call in that direction.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing         
    End Class
    #End Region	
    	
    #Region "PropertyNames"
    ''' <summary>
    ''' Each constant here is the name of one typed property of this class, written exactly as
    ''' declared. The capitalisation differs from the table column name for the lower-case columns.
    ''' </summary>
    Public class PropertyNames
        
        Public Const Id As String = "Id"
        Public Const Numero As String = "Numero"
        Public Const Referencia As String = "Referencia"
        Public Const Descripcion As String = "Descripcion"
        Public Const Valor As String = "Valor"
        Public Const Descuento As String = "Descuento"
        Public Const Cantidad As String = "Cantidad"
        Public Const Tarifaiva As String = "Tarifaiva"
        Public Const Ensamblado As String = "Ensamblado"
        Public Const Anulado As String = "Anulado"
        Public Const Ccostos As String = "Ccostos"
        Public Const POTKVA As String = "POTKVA"
        Public Const VOLTPR As String = "VOLTPR"
        Public Const VOLTSEC As String = "VOLTSEC"
        Public Const FASES As String = "FASES"
        Public Const HZ As String = "HZ"
        Public Const TIPO As String = "TIPO"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"

        ''' <summary>
        ''' This is the reverse of ToPropertyName. Only the capitalized "Valor" is found here, not
        ''' "valor", and an unknown name returns Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then
            
                ht = new Hashtable

                ' This is the same pairing as in ToPropertyName, reversed. Keys are PropertyNames
                ' constants and values are ColumnNames constants, so "Cantidad" maps to "cantidad"
                ' and "VOLTSEC" maps to itself.
                ht(Id) = _cotiza2_2000.ColumnNames.Id
                ht(Numero) = _cotiza2_2000.ColumnNames.Numero
                ht(Referencia) = _cotiza2_2000.ColumnNames.Referencia
                ht(Descripcion) = _cotiza2_2000.ColumnNames.Descripcion
                ht(Valor) = _cotiza2_2000.ColumnNames.Valor
                ht(Descuento) = _cotiza2_2000.ColumnNames.Descuento
                ht(Cantidad) = _cotiza2_2000.ColumnNames.Cantidad
                ht(Tarifaiva) = _cotiza2_2000.ColumnNames.Tarifaiva
                ht(Ensamblado) = _cotiza2_2000.ColumnNames.Ensamblado
                ht(Anulado) = _cotiza2_2000.ColumnNames.Anulado
                ht(Ccostos) = _cotiza2_2000.ColumnNames.Ccostos
                ht(POTKVA) = _cotiza2_2000.ColumnNames.POTKVA
                ht(VOLTPR) = _cotiza2_2000.ColumnNames.VOLTPR
                ht(VOLTSEC) = _cotiza2_2000.ColumnNames.VOLTSEC
                ht(FASES) = _cotiza2_2000.ColumnNames.FASES
                ht(HZ) = _cotiza2_2000.ColumnNames.HZ
                ht(TIPO) = _cotiza2_2000.ColumnNames.TIPO
                ht(UNIDADMEDIDA) = _cotiza2_2000.ColumnNames.UNIDADMEDIDA

            End If
            
            ' As in ToPropertyName, a propertyName of Nothing raises ArgumentNullException from
            ' the Hashtable indexer rather than returning Nothing.
            Return CType(ht(propertyName), String)
            
        End Function
        
        ''' <summary>
        ''' This is a separate Shared table, filled on the first ToColumnName call and then kept for
        ''' the rest of the process.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing         
    End Class
    #End Region	
    
    #Region "StringPropertyNames"
    ''' <summary>
    ''' These are the names of the s_ properties, which read and write each column as text.
    ''' </summary>
    Public class StringPropertyNames
        
        ''' <summary>
        ''' Each constant is the typed property name with "s_" in front. Unlike ColumnNames and
        ''' PropertyNames, this class offers no lookup function.
        ''' </summary>
        Public Const Id As String = "s_Id"
        Public Const Numero As String = "s_Numero"
        Public Const Referencia As String = "s_Referencia"
        Public Const Descripcion As String = "s_Descripcion"
        Public Const Valor As String = "s_Valor"
        Public Const Descuento As String = "s_Descuento"
        Public Const Cantidad As String = "s_Cantidad"
        Public Const Tarifaiva As String = "s_Tarifaiva"
        Public Const Ensamblado As String = "s_Ensamblado"
        Public Const Anulado As String = "s_Anulado"
        Public Const Ccostos As String = "s_Ccostos"
        Public Const POTKVA As String = "s_POTKVA"
        Public Const VOLTPR As String = "s_VOLTPR"
        Public Const VOLTSEC As String = "s_VOLTSEC"
        Public Const FASES As String = "s_FASES"
        Public Const HZ As String = "s_HZ"
        Public Const TIPO As String = "s_TIPO"
        Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"

    End Class
    #End Region		
	
	#Region "Properties" 
		
    ''' <summary>
    ''' Typed properties go straight to the column value. Where a column may be null, the s_ form is
    ''' the one that maps null to an empty string.
    ''' </summary>
    Public Overridable Property Id As Integer
        Get
            ' The value is read by the table column name "id", not by the property name Id, as it
            ' is for every typed property in this section.
            Return MyBase.GetInteger(ColumnNames.Id)
        End Get
        Set(ByVal Value As Integer)
            ' The insert command marks @Id as output only, so a value set here on a new row is not
            ' sent to the insert procedure. The row's id column is then overwritten by what the
            ' procedure returns.
            MyBase.SetInteger(ColumnNames.Id, Value)
        End Set
    End Property

    Public Overridable Property Numero As String
        Get
            Return MyBase.GetString(ColumnNames.Numero)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Numero, Value)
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

    Public Overridable Property Valor As Decimal
        Get
            ' GetDecimal is called for every Decimal column: Valor, Descuento, Cantidad,
            ' Tarifaiva, POTKVA, FASES and HZ.
            Return MyBase.GetDecimal(ColumnNames.Valor)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Valor, Value)
        End Set
    End Property

    Public Overridable Property Descuento As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Descuento)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Descuento, Value)
        End Set
    End Property

    Public Overridable Property Cantidad As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Cantidad)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Cantidad, Value)
        End Set
    End Property

    Public Overridable Property Tarifaiva As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Tarifaiva)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Tarifaiva, Value)
        End Set
    End Property

    Public Overridable Property Ensamblado As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Ensamblado)
        End Get
        Set(ByVal Value As Integer)
            ' Ensamblado is written as an Integer. No range or value check is made here, so any
            ' Integer is accepted and sent as the Int parameter.
            MyBase.SetInteger(ColumnNames.Ensamblado, Value)
        End Set
    End Property

    Public Overridable Property Anulado As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Anulado)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Anulado, Value)
        End Set
    End Property

    Public Overridable Property Ccostos As String
        Get
            Return MyBase.GetString(ColumnNames.Ccostos)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Ccostos, Value)
        End Set
    End Property

    Public Overridable Property POTKVA As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.POTKVA)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.POTKVA, Value)
        End Set
    End Property

    Public Overridable Property VOLTPR As String
        Get
            Return MyBase.GetString(ColumnNames.VOLTPR)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.VOLTPR, Value)
        End Set
    End Property

    Public Overridable Property VOLTSEC As String
        Get
            Return MyBase.GetString(ColumnNames.VOLTSEC)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.VOLTSEC, Value)
        End Set
    End Property

    Public Overridable Property FASES As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.FASES)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.FASES, Value)
        End Set
    End Property

    Public Overridable Property HZ As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.HZ)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.HZ, Value)
        End Set
    End Property

    Public Overridable Property TIPO As String
        Get
            Return MyBase.GetString(ColumnNames.TIPO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.TIPO, Value)
        End Set
    End Property

    Public Overridable Property UNIDADMEDIDA As String
        Get
            Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
        End Get
        Set(ByVal Value As String)
            ' This is the last typed property. Each setter writes only the row in memory, and the
            ' database changes only when the insert or update command built below runs.
            MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
        End Set
    End Property

#End Region  

#Region "String Properties" 

    ''' <summary>
    ''' Null and the empty string are treated as the same value in both directions. A null column
    ''' reads as "", and writing "" stores null. In Visual Basic, Nothing compares equal to
    ''' String.Empty, so assigning Nothing stores null too. A string made only of spaces is not
    ''' empty and goes on to the parser.
    ''' </summary>
    Public Overridable Property s_Id As String
        Get
            ' IsColumnNull is checked first, so GetIntegerAsString is reached only for a column
            ' that holds a value.
            If Me.IsColumnNull(ColumnNames.Id) Then
                Return String.Empty
			Else
                Return MyBase.GetIntegerAsString(ColumnNames.Id)
			End If
        End Get
        Set(ByVal Value As String)
            ' value and Value are the same parameter, because Visual Basic ignores case in
            ' identifiers.
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Id)
            Else
                ' The result of SetIntegerAsString is assigned to the typed Id property. The write
                ' therefore goes through the Overridable Id setter, and a subclass override of Id
                ' runs on every s_Id write that is not empty.
                Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Numero As String
        Get
            If Me.IsColumnNull(ColumnNames.Numero) Then
                Return String.Empty
			Else
                ' A stored string is read back through GetStringAsString rather than by the typed
                ' Numero getter, after the null check above.
                Return MyBase.GetStringAsString(ColumnNames.Numero)
			End If
        End Get
        Set(ByVal Value As String)
            ' For text columns too, "" is stored as null. An empty Numero therefore cannot be
            ' saved as a zero-length string through this property.
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Numero)
            Else
                Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Referencia As String
        Get
            If Me.IsColumnNull(ColumnNames.Referencia) Then
                Return String.Empty
			Else
                Return MyBase.GetStringAsString(ColumnNames.Referencia)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Referencia)
            Else
                ' As with Id, this assignment goes through the Overridable Referencia setter.
                ' Every s_ setter in this section writes through its typed property in the same
                ' way.
                Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Descripcion As String
        Get
            If Me.IsColumnNull(ColumnNames.Descripcion) Then
                Return String.Empty
			Else
                Return MyBase.GetStringAsString(ColumnNames.Descripcion)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Descripcion)
            Else
                Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Valor As String
        Get
            If Me.IsColumnNull(ColumnNames.Valor) Then
                Return String.Empty
			Else
                Return MyBase.GetDecimalAsString(ColumnNames.Valor)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Valor)
            Else
                ' For example, s_Valor = "" sets the column to null and s_Valor then reads back as
                ' "". A non-empty string such as "12.5" goes through SetDecimalAsString instead.
                Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Descuento As String
        Get
            If Me.IsColumnNull(ColumnNames.Descuento) Then
                ' Descuento uses the same pattern as s_Valor. A null column gives "", and any
                ' other value is formatted by GetDecimalAsString.
                Return String.Empty
			Else
                Return MyBase.GetDecimalAsString(ColumnNames.Descuento)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Descuento)
            Else
                Descuento = MyBase.SetDecimalAsString(ColumnNames.Descuento, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Cantidad As String
        Get
            If Me.IsColumnNull(ColumnNames.Cantidad) Then
                Return String.Empty
			Else
                Return MyBase.GetDecimalAsString(ColumnNames.Cantidad)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Cantidad)
            Else
                ' Cantidad text is handed to SetDecimalAsString, and its result is then written
                ' through the typed Cantidad property.
                Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Tarifaiva As String
        Get
            If Me.IsColumnNull(ColumnNames.Tarifaiva) Then
                Return String.Empty
			Else
                Return MyBase.GetDecimalAsString(ColumnNames.Tarifaiva)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Tarifaiva)
            Else
                Tarifaiva = MyBase.SetDecimalAsString(ColumnNames.Tarifaiva, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Ensamblado As String
        Get
            If Me.IsColumnNull(ColumnNames.Ensamblado) Then
                Return String.Empty
			Else
                ' The text form of Ensamblado is whatever GetIntegerAsString produces for the
                ' stored Integer.
                Return MyBase.GetIntegerAsString(ColumnNames.Ensamblado)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Ensamblado)
            Else
                Ensamblado = MyBase.SetIntegerAsString(ColumnNames.Ensamblado, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Anulado As String
        Get
            If Me.IsColumnNull(ColumnNames.Anulado) Then
                Return String.Empty
			Else
                Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Anulado)
            Else
                ' This setter screens out only the empty string. Text such as "1" is handed to
                ' SetIntegerAsString, and any text that is not an integer is dealt with there, not
                ' here.
                Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Ccostos As String
        Get
            If Me.IsColumnNull(ColumnNames.Ccostos) Then
                Return String.Empty
			Else
                ' Ccostos is a VarChar column, but the s_ form treats it the same way as the Char
                ' columns: null reads as "".
                Return MyBase.GetStringAsString(ColumnNames.Ccostos)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Ccostos)
            Else
                Ccostos = MyBase.SetStringAsString(ColumnNames.Ccostos, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_POTKVA As String
        Get
            If Me.IsColumnNull(ColumnNames.POTKVA) Then
                Return String.Empty
			Else
                Return MyBase.GetDecimalAsString(ColumnNames.POTKVA)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.POTKVA)
            Else
                ' POTKVA follows the same rule as the other Decimal columns. Empty text stores
                ' null, and any other text goes through SetDecimalAsString.
                POTKVA = MyBase.SetDecimalAsString(ColumnNames.POTKVA, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_VOLTPR As String
        Get
            If Me.IsColumnNull(ColumnNames.VOLTPR) Then
                Return String.Empty
			Else
                Return MyBase.GetStringAsString(ColumnNames.VOLTPR)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.VOLTPR)
            Else
                VOLTPR = MyBase.SetStringAsString(ColumnNames.VOLTPR, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_VOLTSEC As String
        Get
            If Me.IsColumnNull(ColumnNames.VOLTSEC) Then
                Return String.Empty
			Else
                Return MyBase.GetStringAsString(ColumnNames.VOLTSEC)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.VOLTSEC)
            Else
                VOLTSEC = MyBase.SetStringAsString(ColumnNames.VOLTSEC, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_FASES As String
        Get
            If Me.IsColumnNull(ColumnNames.FASES) Then
                Return String.Empty
			Else
                Return MyBase.GetDecimalAsString(ColumnNames.FASES)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.FASES)
            Else
                ' FASES text goes through SetDecimalAsString, so a value such as "3" becomes the
                ' Decimal 3 in the row.
                FASES = MyBase.SetDecimalAsString(ColumnNames.FASES, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_HZ As String
        Get
            If Me.IsColumnNull(ColumnNames.HZ) Then
                Return String.Empty
			Else
                Return MyBase.GetDecimalAsString(ColumnNames.HZ)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.HZ)
            Else
                ' HZ is handled exactly like FASES, with empty text giving null and other text
                ' parsed as Decimal.
                HZ = MyBase.SetDecimalAsString(ColumnNames.HZ, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_TIPO As String
        Get
            If Me.IsColumnNull(ColumnNames.TIPO) Then
                Return String.Empty
			Else
                Return MyBase.GetStringAsString(ColumnNames.TIPO)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.TIPO)
            Else
                ' TIPO text other than "" is stored through the typed TIPO property, and the Char
                ' parameter of size 40 applies when the row is saved.
                TIPO = MyBase.SetStringAsString(ColumnNames.TIPO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_UNIDADMEDIDA As String
        Get
            If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
                Return String.Empty
			Else
                Return MyBase.GetStringAsString(ColumnNames.UNIDADMEDIDA)
			End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
            Else
                ' This is the last s_ property. Adding a column means adding a matching s_ form
                ' here, with the right As String helper pair.
                UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
            End If
        End Set
    End Property


#End Region  	

	#Region "SqlCommand"
    ''' <summary>
    ''' A new command is built on each call. No connection or transaction is set on it in this
    ''' function.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        ' The insert procedure name is built with the same SchemaStoredProcedure prefix as the
        ' load procedures.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_cotiza2_2000Insert]"

        CreateParameters(cmd)
        
        Dim p As SqlParameter
        ' This lookup by name only works after CreateParameters has run. Placed earlier, @Id would
        ' not be in the collection yet and the indexer would throw.
        p = cmd.Parameters(Parameters.Id.ParameterName)
        ' The SourceColumn of @Id is id, so ADO.NET copies the returned value back into the row's
        ' id column after the insert command runs.
        p.Direction = ParameterDirection.Output

        ' @Id is now output only, so the insert procedure receives every column except id as input
        ' from the row's current values.
        Return cmd

    End Function
	
	''' <summary>
	''' The update sends every column, Id included, and all values come from the Current version of
	''' the row. The procedure therefore receives the row's present Id, not the one it was loaded
	''' with.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
    
        ' A fresh command is built here, so the insert and update commands never share
        ' SqlParameter objects.
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_cotiza2_2000Update]"
    
		' This uses the same parameter set as the insert, but @Id keeps its default Input
		' direction, so the row's id value is sent to the update procedure along with every other
		' column.
		CreateParameters(cmd)
	
        Return cmd
    
    End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_cotiza2_2000Delete]"

        Dim p As SqlParameter

        ' Parameters.Id yields a new SqlParameter, so this @Id does not clash with the @Id objects
        ' held by the insert and update commands.
        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current

        Return cmd
    
    End Function	
	
	''' <summary>
	''' The command is a stored procedure call, so SqlClient passes these parameters by name, and
	''' the order of the Add calls does not matter. Each name must match a parameter of both the
	''' insert and the update procedures, since both commands are built here. Each SourceColumn must
	''' match a column of the loaded table.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
        Dim p As SqlParameter

        ' Id is added as a plain input parameter. GetInsertCommand later switches it to output by
        ' looking it up by name, and GetUpdateCommand leaves it as input.
        p = cmd.Parameters.Add(Parameters.Id)
        ' SourceColumn uses the ColumnNames text ("id"). It has to match the DataTable column
        ' name, or ADO.NET cannot fill the parameter from each row.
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

        ' Valor is sent as Decimal from the row's current value. A null column reaches the
        ' procedure as a database null, not as zero.
        p = cmd.Parameters.Add(Parameters.Valor)
        p.SourceColumn = ColumnNames.Valor
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Descuento)
        p.SourceColumn = ColumnNames.Descuento
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cantidad)
        p.SourceColumn = ColumnNames.Cantidad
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

        ' Ccostos is sent as VarChar of size 20, from the column "ccostos".
        p = cmd.Parameters.Add(Parameters.Ccostos)
        p.SourceColumn = ColumnNames.Ccostos
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.POTKVA)
        p.SourceColumn = ColumnNames.POTKVA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.VOLTPR)
        p.SourceColumn = ColumnNames.VOLTPR
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.VOLTSEC)
        p.SourceColumn = ColumnNames.VOLTSEC
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.FASES)
        p.SourceColumn = ColumnNames.FASES
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.HZ)
        p.SourceColumn = ColumnNames.HZ
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TIPO)
        p.SourceColumn = ColumnNames.TIPO
        p.SourceVersion = DataRowVersion.Current

        ' This is the last column added. A new column needs its own three lines like these here,
        ' or its value never reaches the insert and update procedures.
        p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
        p.SourceColumn = ColumnNames.UNIDADMEDIDA
        p.SourceVersion = DataRowVersion.Current

	End Sub
    #End Region	

End Class
