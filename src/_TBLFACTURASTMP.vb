Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Base data-access type for the TBLFACTURASTMP table. It is MustInherit, so it is only used
''' through a derived class. Each of the 53 columns appears in ColumnNames, PropertyNames,
''' StringPropertyNames and Parameters, in both lookup tables, in the Where and Aggregate tear-offs,
''' in their cached properties and reset methods, and in CreateParameters. A column added or renamed
''' in only some of these places stays out of queries, lookups or saves.
''' </summary>
Public MustInherit Class _TBLFACTURASTMP
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Builds the WHERE conditions for the owning entity's Query. Conditions can be reached two
    ''' ways: through the cached properties on this class (one condition per column) or through
    ''' TearOff (a new condition on every read).
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' Keeps the entity so every condition is registered on that entity's Query rather than on
        ''' a copy.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            ' Within this file the Where property is the only caller, and it always passes Me. The
            ' stored entity is therefore the one that owns this clause and its Query, and the
            ' reference is never replaced afterwards.
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created on first use and then reused. It holds nothing but the back reference to this
        ''' clause, so one instance per clause is enough.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                ' The tear-off is built lazily, on the first read of TearOff itself or of any
                ' cached column property below. Each of those properties goes through TearOff on
                ' its first read.
                If _tearOff Is Nothing Then
                    ' Me is handed over so the nested class can reach _entity, which is private to
                    ' WhereClause but visible to a type declared inside it.
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                ' Every caller receives this same instance, including all 53 cached column
                ' properties, so the tear-off never needs a reset of its own.
                return _tearOff
            End Get
        End Property

        #Region "TearOff's"
        ''' <summary>
        ''' Every property read here builds a new WhereParameter and adds it to the query at once.
        ''' Reading TearOff.NUMERO twice leaves two separate NUMERO conditions in the query. Use it
        ''' when one column needs more than one condition.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                ' The clause reference is the tear-off's only state. That is why one shared
                ' instance per clause serves any number of reads.
                Me._clause = clause
            End Sub
        
	        ''' <summary>
	        ''' Getter with a side effect: even a read only meant to inspect the parameter adds a
	        ''' NUMERO condition to the query.
	        ''' </summary>
	        Public ReadOnly Property NUMERO() As WhereParameter
                Get
                    ' Parameters.NUMERO returns a new Char(12) SqlParameter on every read. This
                    ' condition therefore owns its parameter and never shares it with another
                    ' condition or with a save command.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO)
                    ' The parameter is registered before the caller sets any value on it, so the
                    ' query holds it in whatever state the caller leaves it.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    ' The caller gets the very object that is already in the query, not a copy.
                    ' Whatever it sets afterwards is what the query uses.
                    Return where
                End Get
            End Property

	        Public ReadOnly Property MES() As WhereParameter
                Get
                    ' MES conditions are built around the VarChar(6) parameter. Two reads here
                    ' give two MES conditions, for example one for a starting month and one for an
                    ' ending month, and each is configured on its own object.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.MES, Parameters.MES)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ANULADO() As WhereParameter
                Get
                    ' ANULADO uses an Int parameter, matching the Integer ANULADO property, so a
                    ' condition on it works with whole numbers.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property FECHA() As WhereParameter
                Get
                    ' For a FECHA range held as two separate conditions, read TearOff.FECHA twice
                    ' and configure each object. Reading Where.FECHA twice hands back one object,
                    ' and the second setting overwrites the first.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHA, Parameters.FECHA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property NIT() As WhereParameter
                Get
                    ' Each read adds one NIT condition. Reading this property three times and
                    ' giving each object a different NIT leaves three NIT conditions in the query.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NIT, Parameters.NIT)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property VENCIMIENTO() As WhereParameter
                Get
                    ' Same pattern as FECHA: a DateTime parameter and one new registered condition
                    ' per read. A lower and an upper bound on VENCIMIENTO therefore need two
                    ' reads.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.VENCIMIENTO, Parameters.VENCIMIENTO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property VENDEDOR() As WhereParameter
                Get
                    ' The condition carries a VarChar(4) VENDEDOR parameter built for this read
                    ' alone. No later read can change its size or value.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.VENDEDOR, Parameters.VENDEDOR)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property TERMINAL() As WhereParameter
                Get
                    ' TERMINAL conditions use a VarChar(3) parameter, and a new one is made and
                    ' registered on every read.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TERMINAL, Parameters.TERMINAL)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property VALOR() As WhereParameter
                Get
                    ' VALOR is a Decimal column. Reading Where.VALOR three times adds one
                    ' condition, reading TearOff.VALOR three times adds three, and doing both adds
                    ' four.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property DESCUENTO() As WhereParameter
                Get
                    ' Mixing paths is allowed. Where.DESCUENTO caches one condition, and each
                    ' TearOff.DESCUENTO read adds another, all on the same query.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property CODIGORETENCION() As WhereParameter
                Get
                    ' The condition's parameter is VarChar(2) and is created fresh for this read.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGORETENCION, Parameters.CODIGORETENCION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property RETEFUENTE() As WhereParameter
                Get
                    ' RETEFUENTE conditions carry the Decimal RETEFUENTE parameter. Like every
                    ' tear-off read, this one registers before the caller has set anything on the
                    ' object.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.RETEFUENTE, Parameters.RETEFUENTE)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ANTICIPOIVA() As WhereParameter
                Get
                    ' ANTICIPOIVA and ANTICIPO are separate columns with separate properties here,
                    ' so a condition read on one never touches the other.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ANTICIPOIVA, Parameters.ANTICIPOIVA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property IVA() As WhereParameter
                Get
                    ' IVA conditions carry a Decimal parameter with no precision or scale set, the
                    ' same as every other Decimal column in this file.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.IVA, Parameters.IVA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property BODEGA() As WhereParameter
                Get
                    ' Each BODEGA read registers its own VarChar(3) condition. Reading
                    ' TearOff.BODEGA only to look at the object still changes the query.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ESPERA() As WhereParameter
                Get
                    ' ESPERA is Int here. A condition on it is unrelated to one on NUM_DOC_ESPERA,
                    ' which is a separate text column.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ESPERA, Parameters.ESPERA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property IMPRESO() As WhereParameter
                Get
                    ' IMPRESO conditions use an Int parameter, made new for each read.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.IMPRESO, Parameters.IMPRESO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property RETENCIONICA() As WhereParameter
                Get
                    ' RETENCIONICA conditions carry a Decimal parameter. As with every tear-off,
                    ' two reads mean two conditions.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.RETENCIONICA, Parameters.RETENCIONICA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property FECHACREACION() As WhereParameter
                Get
                    ' FECHACREACION and FECHA are separate columns with separate parameters, so a
                    ' condition read here never affects a FECHA condition.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
                Get
                    ' CLAVEUSUARIO conditions use a VarChar(8) parameter, which is created fresh
                    ' on every read.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property TRASLADO_GM() As WhereParameter
                Get
                    ' TRASLADO_GM uses an Int parameter, matching its Integer property.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_GM, Parameters.TRASLADO_GM)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PEDIDO() As WhereParameter
                Get
                    ' This condition is built with the VarChar(12) PEDIDO parameter, not the
                    ' Char(12) NUMERO one. A PEDIDO condition is therefore not space-padded by its
                    ' parameter type.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PEDIDO, Parameters.PEDIDO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ORDENCOMPRA() As WhereParameter
                Get
                    ' ORDENCOMPRA conditions use a VarChar(30) parameter.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ORDENCOMPRA, Parameters.ORDENCOMPRA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ICOTERM() As WhereParameter
                Get
                    ' ICOTERM conditions use a VarChar(20) parameter, made anew on each read.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ICOTERM, Parameters.ICOTERM)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PUERTOEMBARQUE() As WhereParameter
                Get
                    ' PUERTOEMBARQUE and PUERTOLLEGADA each have their own VarChar(15) parameter
                    ' and their own tear-off property, so their conditions are independent.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PUERTOEMBARQUE, Parameters.PUERTOEMBARQUE)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PUERTOLLEGADA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PUERTOLLEGADA, Parameters.PUERTOLLEGADA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property OBSERVACIONES() As WhereParameter
                Get
                    ' The five observation columns each get their own tear-off property and
                    ' parameter. OBSERVACIONES uses VarChar(98).
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property OBSERVACIOND() As WhereParameter
                Get
                    ' OBSERVACIOND uses VarChar(150), the widest text parameter among the
                    ' observation columns.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIOND, Parameters.OBSERVACIOND)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property OBSERVACIONT() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONT, Parameters.OBSERVACIONT)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property OBSERVACIONC() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONC, Parameters.OBSERVACIONC)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property OBSERVACION() As WhereParameter
                Get
                    ' OBSERVACION uses VarChar(70), narrower than its sibling observation columns.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACION, Parameters.OBSERVACION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PESONETO() As WhereParameter
                Get
                    ' PESONETO and PESOBRUTO are both Decimal and are registered separately, one
                    ' condition per read each.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PESONETO, Parameters.PESONETO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PESOBRUTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PESOBRUTO, Parameters.PESOBRUTO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property TOTALBULTOS() As WhereParameter
                Get
                    ' TOTALBULTOS conditions carry a Decimal parameter, not an Int one.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TOTALBULTOS, Parameters.TOTALBULTOS)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ORIGINARIA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ORIGINARIA, Parameters.ORIGINARIA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PLAZO() As WhereParameter
                Get
                    ' PLAZO conditions use a Decimal parameter, so the property and the condition
                    ' agree on the type.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PLAZO, Parameters.PLAZO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property TASACAMBIO() As WhereParameter
                Get
                    ' TASACAMBIO conditions carry the Decimal parameter with no precision or scale
                    ' set in this file.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property REMISION() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.REMISION, Parameters.REMISION)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ANTICIPO() As WhereParameter
                Get
                    ' ANTICIPO has its own Decimal parameter, distinct from ANTICIPOIVA.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ANTICIPO, Parameters.ANTICIPO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property CPAGO() As WhereParameter
                Get
                    ' CPAGO uses an Int parameter, matching the Integer CPAGO property.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CPAGO, Parameters.CPAGO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property DIRECCIONENTREGA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DIRECCIONENTREGA, Parameters.DIRECCIONENTREGA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property SERIALES() As WhereParameter
                Get
                    ' SERIALES uses an Int parameter, matching the Integer SERIALES property.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.SERIALES, Parameters.SERIALES)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property DOCUMENTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
                Get
                    ' NUM_DOC_ESPERA is a VarChar(12) text column, while ESPERA is Int. Conditions
                    ' on the two are independent.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ZONA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property DOMICILIO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DOMICILIO, Parameters.DOMICILIO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property FORMAPAGO() As WhereParameter
                Get
                    ' FORMAPAGO conditions use a VarChar(2) parameter, created for this read only.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FORMAPAGO, Parameters.FORMAPAGO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PROPINA() As WhereParameter
                Get
                    ' PROPINA conditions carry a Decimal parameter, while PROPINAEFECTIVO below
                    ' uses Int.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PROPINA, Parameters.PROPINA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property DEVUELTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DEVUELTO, Parameters.DEVUELTO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property RECIBIDO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.RECIBIDO, Parameters.RECIBIDO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property VALORDOMICILIO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.VALORDOMICILIO, Parameters.VALORDOMICILIO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PROPINAEFECTIVO() As WhereParameter
                Get
                    ' PROPINAEFECTIVO conditions use an Int parameter, unlike the Decimal PROPINA.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PROPINAEFECTIVO, Parameters.PROPINAEFECTIVO)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property MESA() As WhereParameter
                Get
                    ' This is the last of the 53 tear-off properties. A new column needs its own
                    ' property here and a cached counterpart below, or conditions cannot be built
                    ' on it through this clause.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.MESA, Parameters.MESA)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back reference through which the tear-off reaches the enclosing clause's private
            ''' _entity.
            ''' </summary>
            Private _clause as WhereClause
        End Class
        #End Region	

	    ''' <summary>
	    ''' The first read registers a NUMERO condition through TearOff. Later reads return that
	    ''' same object and add nothing, so setting its value twice replaces the first value instead
	    ''' of adding a second condition.
	    ''' </summary>
	    Public ReadOnly Property NUMERO() As WhereParameter 
            Get
                ' The Nothing test is what limits this property to at most one registered NUMERO
                ' condition until WhereClauseReset clears the field.
                If _NUMERO_W Is Nothing Then
                    ' The tear-off property both creates and registers the condition. Caching only
                    ' stores the reference, so the query and this field point at the same object.
                    _NUMERO_W = TearOff.NUMERO
                End If
                Return _NUMERO_W
            End Get
        End Property

	    ''' <summary>
	    ''' Same caching as NUMERO: one MES condition per clause until WhereClauseReset.
	    ''' </summary>
	    Public ReadOnly Property MES() As WhereParameter 
            Get
                If _MES_W Is Nothing Then
                    ' After WhereClauseReset, the next read here adds a fresh MES condition, so
                    ' the query again holds exactly one MES condition from this path.
                    _MES_W = TearOff.MES
                End If
                Return _MES_W
            End Get
        End Property

	    ''' <summary>
	    ''' One cached ANULADO condition. A second, independent ANULADO condition has to come from
	    ''' TearOff.ANULADO.
	    ''' </summary>
	    Public ReadOnly Property ANULADO() As WhereParameter 
            Get
                If _ANULADO_W Is Nothing Then
                    _ANULADO_W = TearOff.ANULADO
                End If
                Return _ANULADO_W
            End Get
        End Property

	    ''' <summary>
	    ''' One cached FECHA condition. Two bounds on FECHA as separate conditions need
	    ''' TearOff.FECHA for the second one.
	    ''' </summary>
	    Public ReadOnly Property FECHA() As WhereParameter 
            Get
                If _FECHA_W Is Nothing Then
                    _FECHA_W = TearOff.FECHA
                End If
                Return _FECHA_W
            End Get
        End Property

	    Public ReadOnly Property NIT() As WhereParameter 
            Get
                If _NIT_W Is Nothing Then
                    ' The first read registers the condition even when the caller only inspects
                    ' it. A query run after merely reading Where.NIT already holds a NIT
                    ' condition, in whatever state it was left.
                    _NIT_W = TearOff.NIT
                End If
                Return _NIT_W
            End Get
        End Property

	    Public ReadOnly Property VENCIMIENTO() As WhereParameter 
            Get
                If _VENCIMIENTO_W Is Nothing Then
                    ' Where.VENCIMIENTO and Where.FECHA use separate fields, so caching one has no
                    ' effect on the other.
                    _VENCIMIENTO_W = TearOff.VENCIMIENTO
                End If
                Return _VENCIMIENTO_W
            End Get
        End Property

	    Public ReadOnly Property VENDEDOR() As WhereParameter 
            Get
                If _VENDEDOR_W Is Nothing Then
                    ' One cached VENDEDOR condition per clause. A second VENDEDOR condition has to
                    ' come from TearOff.VENDEDOR.
                    _VENDEDOR_W = TearOff.VENDEDOR
                End If
                Return _VENDEDOR_W
            End Get
        End Property

	    Public ReadOnly Property TERMINAL() As WhereParameter 
            Get
                If _TERMINAL_W Is Nothing Then
                    _TERMINAL_W = TearOff.TERMINAL
                End If
                Return _TERMINAL_W
            End Get
        End Property

	    Public ReadOnly Property VALOR() As WhereParameter 
            Get
                If _VALOR_W Is Nothing Then
                    ' Setting a value twice on this object replaces the first one. A second VALOR
                    ' bound needs TearOff.VALOR for its own object.
                    _VALOR_W = TearOff.VALOR
                End If
                Return _VALOR_W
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

	    Public ReadOnly Property CODIGORETENCION() As WhereParameter 
            Get
                If _CODIGORETENCION_W Is Nothing Then
                    ' The cached CODIGORETENCION condition stays in the query until
                    ' WhereClauseReset runs. A value cleared on the object alone does not remove
                    ' the condition.
                    _CODIGORETENCION_W = TearOff.CODIGORETENCION
                End If
                Return _CODIGORETENCION_W
            End Get
        End Property

	    Public ReadOnly Property RETEFUENTE() As WhereParameter 
            Get
                If _RETEFUENTE_W Is Nothing Then
                    _RETEFUENTE_W = TearOff.RETEFUENTE
                End If
                Return _RETEFUENTE_W
            End Get
        End Property

	    Public ReadOnly Property ANTICIPOIVA() As WhereParameter 
            Get
                If _ANTICIPOIVA_W Is Nothing Then
                    _ANTICIPOIVA_W = TearOff.ANTICIPOIVA
                End If
                Return _ANTICIPOIVA_W
            End Get
        End Property

	    Public ReadOnly Property IVA() As WhereParameter 
            Get
                If _IVA_W Is Nothing Then
                    _IVA_W = TearOff.IVA
                End If
                Return _IVA_W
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

	    Public ReadOnly Property ESPERA() As WhereParameter 
            Get
                If _ESPERA_W Is Nothing Then
                    ' The cached ESPERA object is separate from the cached NUM_DOC_ESPERA object,
                    ' even though the names overlap.
                    _ESPERA_W = TearOff.ESPERA
                End If
                Return _ESPERA_W
            End Get
        End Property

	    Public ReadOnly Property IMPRESO() As WhereParameter 
            Get
                If _IMPRESO_W Is Nothing Then
                    _IMPRESO_W = TearOff.IMPRESO
                End If
                Return _IMPRESO_W
            End Get
        End Property

	    Public ReadOnly Property RETENCIONICA() As WhereParameter 
            Get
                If _RETENCIONICA_W Is Nothing Then
                    _RETENCIONICA_W = TearOff.RETENCIONICA
                End If
                Return _RETENCIONICA_W
            End Get
        End Property

	    Public ReadOnly Property FECHACREACION() As WhereParameter 
            Get
                If _FECHACREACION_W Is Nothing Then
                    ' The first read registers a FECHACREACION condition built on the DateTime
                    ' parameter.
                    _FECHACREACION_W = TearOff.FECHACREACION
                End If
                Return _FECHACREACION_W
            End Get
        End Property

	    Public ReadOnly Property CLAVEUSUARIO() As WhereParameter 
            Get
                If _CLAVEUSUARIO_W Is Nothing Then
                    _CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
                End If
                Return _CLAVEUSUARIO_W
            End Get
        End Property

	    Public ReadOnly Property TRASLADO_GM() As WhereParameter 
            Get
                If _TRASLADO_GM_W Is Nothing Then
                    _TRASLADO_GM_W = TearOff.TRASLADO_GM
                End If
                Return _TRASLADO_GM_W
            End Get
        End Property

	    Public ReadOnly Property PEDIDO() As WhereParameter 
            Get
                If _PEDIDO_W Is Nothing Then
                    ' PEDIDO is cached in its own field. Reading Where.PEDIDO and Where.NUMERO
                    ' adds two different conditions.
                    _PEDIDO_W = TearOff.PEDIDO
                End If
                Return _PEDIDO_W
            End Get
        End Property

	    Public ReadOnly Property ORDENCOMPRA() As WhereParameter 
            Get
                If _ORDENCOMPRA_W Is Nothing Then
                    _ORDENCOMPRA_W = TearOff.ORDENCOMPRA
                End If
                Return _ORDENCOMPRA_W
            End Get
        End Property

	    Public ReadOnly Property ICOTERM() As WhereParameter 
            Get
                If _ICOTERM_W Is Nothing Then
                    _ICOTERM_W = TearOff.ICOTERM
                End If
                Return _ICOTERM_W
            End Get
        End Property

	    Public ReadOnly Property PUERTOEMBARQUE() As WhereParameter 
            Get
                If _PUERTOEMBARQUE_W Is Nothing Then
                    _PUERTOEMBARQUE_W = TearOff.PUERTOEMBARQUE
                End If
                Return _PUERTOEMBARQUE_W
            End Get
        End Property

	    Public ReadOnly Property PUERTOLLEGADA() As WhereParameter 
            Get
                If _PUERTOLLEGADA_W Is Nothing Then
                    _PUERTOLLEGADA_W = TearOff.PUERTOLLEGADA
                End If
                Return _PUERTOLLEGADA_W
            End Get
        End Property

	    Public ReadOnly Property OBSERVACIONES() As WhereParameter 
            Get
                If _OBSERVACIONES_W Is Nothing Then
                    ' Each observation column has its own cache field, so one condition on
                    ' OBSERVACIONES and one on OBSERVACION can coexist.
                    _OBSERVACIONES_W = TearOff.OBSERVACIONES
                End If
                Return _OBSERVACIONES_W
            End Get
        End Property

	    Public ReadOnly Property OBSERVACIOND() As WhereParameter 
            Get
                If _OBSERVACIOND_W Is Nothing Then
                    _OBSERVACIOND_W = TearOff.OBSERVACIOND
                End If
                Return _OBSERVACIOND_W
            End Get
        End Property

	    Public ReadOnly Property OBSERVACIONT() As WhereParameter 
            Get
                If _OBSERVACIONT_W Is Nothing Then
                    _OBSERVACIONT_W = TearOff.OBSERVACIONT
                End If
                Return _OBSERVACIONT_W
            End Get
        End Property

	    Public ReadOnly Property OBSERVACIONC() As WhereParameter 
            Get
                If _OBSERVACIONC_W Is Nothing Then
                    _OBSERVACIONC_W = TearOff.OBSERVACIONC
                End If
                Return _OBSERVACIONC_W
            End Get
        End Property

	    Public ReadOnly Property OBSERVACION() As WhereParameter 
            Get
                If _OBSERVACION_W Is Nothing Then
                    _OBSERVACION_W = TearOff.OBSERVACION
                End If
                Return _OBSERVACION_W
            End Get
        End Property

	    Public ReadOnly Property PESONETO() As WhereParameter 
            Get
                If _PESONETO_W Is Nothing Then
                    ' PESONETO is cached here. PESOBRUTO below has its own field and its own
                    ' single cached condition.
                    _PESONETO_W = TearOff.PESONETO
                End If
                Return _PESONETO_W
            End Get
        End Property

	    Public ReadOnly Property PESOBRUTO() As WhereParameter 
            Get
                If _PESOBRUTO_W Is Nothing Then
                    _PESOBRUTO_W = TearOff.PESOBRUTO
                End If
                Return _PESOBRUTO_W
            End Get
        End Property

	    Public ReadOnly Property TOTALBULTOS() As WhereParameter 
            Get
                If _TOTALBULTOS_W Is Nothing Then
                    _TOTALBULTOS_W = TearOff.TOTALBULTOS
                End If
                Return _TOTALBULTOS_W
            End Get
        End Property

	    Public ReadOnly Property ORIGINARIA() As WhereParameter 
            Get
                If _ORIGINARIA_W Is Nothing Then
                    _ORIGINARIA_W = TearOff.ORIGINARIA
                End If
                Return _ORIGINARIA_W
            End Get
        End Property

	    Public ReadOnly Property PLAZO() As WhereParameter 
            Get
                If _PLAZO_W Is Nothing Then
                    ' Only the first read of Where.PLAZO adds to the query. Later reads return
                    ' _PLAZO_W unchanged.
                    _PLAZO_W = TearOff.PLAZO
                End If
                Return _PLAZO_W
            End Get
        End Property

	    Public ReadOnly Property TASACAMBIO() As WhereParameter 
            Get
                If _TASACAMBIO_W Is Nothing Then
                    _TASACAMBIO_W = TearOff.TASACAMBIO
                End If
                Return _TASACAMBIO_W
            End Get
        End Property

	    Public ReadOnly Property REMISION() As WhereParameter 
            Get
                If _REMISION_W Is Nothing Then
                    _REMISION_W = TearOff.REMISION
                End If
                Return _REMISION_W
            End Get
        End Property

	    Public ReadOnly Property ANTICIPO() As WhereParameter 
            Get
                If _ANTICIPO_W Is Nothing Then
                    ' The cached ANTICIPO condition is independent of the cached ANTICIPOIVA one.
                    _ANTICIPO_W = TearOff.ANTICIPO
                End If
                Return _ANTICIPO_W
            End Get
        End Property

	    Public ReadOnly Property CPAGO() As WhereParameter 
            Get
                If _CPAGO_W Is Nothing Then
                    _CPAGO_W = TearOff.CPAGO
                End If
                Return _CPAGO_W
            End Get
        End Property

	    Public ReadOnly Property DIRECCIONENTREGA() As WhereParameter 
            Get
                If _DIRECCIONENTREGA_W Is Nothing Then
                    _DIRECCIONENTREGA_W = TearOff.DIRECCIONENTREGA
                End If
                Return _DIRECCIONENTREGA_W
            End Get
        End Property

	    Public ReadOnly Property SERIALES() As WhereParameter 
            Get
                If _SERIALES_W Is Nothing Then
                    ' The field is filled from TearOff.SERIALES, so the cached object is the one
                    ' registered in the query.
                    _SERIALES_W = TearOff.SERIALES
                End If
                Return _SERIALES_W
            End Get
        End Property

	    Public ReadOnly Property DOCUMENTO() As WhereParameter 
            Get
                If _DOCUMENTO_W Is Nothing Then
                    _DOCUMENTO_W = TearOff.DOCUMENTO
                End If
                Return _DOCUMENTO_W
            End Get
        End Property

	    Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter 
            Get
                If _NUM_DOC_ESPERA_W Is Nothing Then
                    ' NUM_DOC_ESPERA is cached in its own field, not shared with ESPERA.
                    _NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
                End If
                Return _NUM_DOC_ESPERA_W
            End Get
        End Property

	    Public ReadOnly Property ZONA() As WhereParameter 
            Get
                If _ZONA_W Is Nothing Then
                    _ZONA_W = TearOff.ZONA
                End If
                Return _ZONA_W
            End Get
        End Property

	    Public ReadOnly Property DOMICILIO() As WhereParameter 
            Get
                If _DOMICILIO_W Is Nothing Then
                    _DOMICILIO_W = TearOff.DOMICILIO
                End If
                Return _DOMICILIO_W
            End Get
        End Property

	    Public ReadOnly Property FORMAPAGO() As WhereParameter 
            Get
                If _FORMAPAGO_W Is Nothing Then
                    _FORMAPAGO_W = TearOff.FORMAPAGO
                End If
                Return _FORMAPAGO_W
            End Get
        End Property

	    Public ReadOnly Property PROPINA() As WhereParameter 
            Get
                If _PROPINA_W Is Nothing Then
                    ' The PROPINA condition is cached separately from PROPINAEFECTIVO, which has a
                    ' different parameter type.
                    _PROPINA_W = TearOff.PROPINA
                End If
                Return _PROPINA_W
            End Get
        End Property

	    Public ReadOnly Property DEVUELTO() As WhereParameter 
            Get
                If _DEVUELTO_W Is Nothing Then
                    _DEVUELTO_W = TearOff.DEVUELTO
                End If
                Return _DEVUELTO_W
            End Get
        End Property

	    Public ReadOnly Property RECIBIDO() As WhereParameter 
            Get
                If _RECIBIDO_W Is Nothing Then
                    _RECIBIDO_W = TearOff.RECIBIDO
                End If
                Return _RECIBIDO_W
            End Get
        End Property

	    Public ReadOnly Property VALORDOMICILIO() As WhereParameter 
            Get
                If _VALORDOMICILIO_W Is Nothing Then
                    _VALORDOMICILIO_W = TearOff.VALORDOMICILIO
                End If
                Return _VALORDOMICILIO_W
            End Get
        End Property

	    Public ReadOnly Property PROPINAEFECTIVO() As WhereParameter 
            Get
                If _PROPINAEFECTIVO_W Is Nothing Then
                    ' The first read registers one Int-based PROPINAEFECTIVO condition. The same
                    ' object is returned until the reset.
                    _PROPINAEFECTIVO_W = TearOff.PROPINAEFECTIVO
                End If
                Return _PROPINAEFECTIVO_W
            End Get
        End Property

	    Public ReadOnly Property MESA() As WhereParameter 
            Get
                If _MESA_W Is Nothing Then
                    ' This is the last cached column property. It depends on _MESA_W declared
                    ' below and cleared in WhereClauseReset, so those three places change
                    ' together.
                    _MESA_W = TearOff.MESA
                End If
                Return _MESA_W
            End Get
        End Property

        ''' <summary>
        ''' Nothing here only means this column has no cached condition yet. Conditions added
        ''' through TearOff are never stored in these fields, so the query can still hold conditions
        ''' on a column whose field is Nothing.
        ''' </summary>
        Private _NUMERO_W As WhereParameter = Nothing
        Private _MES_W As WhereParameter = Nothing
        Private _ANULADO_W As WhereParameter = Nothing
        Private _FECHA_W As WhereParameter = Nothing
        Private _NIT_W As WhereParameter = Nothing
        Private _VENCIMIENTO_W As WhereParameter = Nothing
        Private _VENDEDOR_W As WhereParameter = Nothing
        Private _TERMINAL_W As WhereParameter = Nothing
        Private _VALOR_W As WhereParameter = Nothing
        Private _DESCUENTO_W As WhereParameter = Nothing
        Private _CODIGORETENCION_W As WhereParameter = Nothing
        Private _RETEFUENTE_W As WhereParameter = Nothing
        Private _ANTICIPOIVA_W As WhereParameter = Nothing
        Private _IVA_W As WhereParameter = Nothing
        Private _BODEGA_W As WhereParameter = Nothing
        Private _ESPERA_W As WhereParameter = Nothing
        Private _IMPRESO_W As WhereParameter = Nothing
        Private _RETENCIONICA_W As WhereParameter = Nothing
        Private _FECHACREACION_W As WhereParameter = Nothing
        Private _CLAVEUSUARIO_W As WhereParameter = Nothing
        Private _TRASLADO_GM_W As WhereParameter = Nothing
        Private _PEDIDO_W As WhereParameter = Nothing
        Private _ORDENCOMPRA_W As WhereParameter = Nothing
        Private _ICOTERM_W As WhereParameter = Nothing
        Private _PUERTOEMBARQUE_W As WhereParameter = Nothing
        Private _PUERTOLLEGADA_W As WhereParameter = Nothing
        Private _OBSERVACIONES_W As WhereParameter = Nothing
        Private _OBSERVACIOND_W As WhereParameter = Nothing
        Private _OBSERVACIONT_W As WhereParameter = Nothing
        Private _OBSERVACIONC_W As WhereParameter = Nothing
        Private _OBSERVACION_W As WhereParameter = Nothing
        Private _PESONETO_W As WhereParameter = Nothing
        Private _PESOBRUTO_W As WhereParameter = Nothing
        Private _TOTALBULTOS_W As WhereParameter = Nothing
        Private _ORIGINARIA_W As WhereParameter = Nothing
        Private _PLAZO_W As WhereParameter = Nothing
        Private _TASACAMBIO_W As WhereParameter = Nothing
        Private _REMISION_W As WhereParameter = Nothing
        Private _ANTICIPO_W As WhereParameter = Nothing
        Private _CPAGO_W As WhereParameter = Nothing
        Private _DIRECCIONENTREGA_W As WhereParameter = Nothing
        Private _SERIALES_W As WhereParameter = Nothing
        Private _DOCUMENTO_W As WhereParameter = Nothing
        Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
        Private _ZONA_W As WhereParameter = Nothing
        Private _DOMICILIO_W As WhereParameter = Nothing
        Private _FORMAPAGO_W As WhereParameter = Nothing
        Private _PROPINA_W As WhereParameter = Nothing
        Private _DEVUELTO_W As WhereParameter = Nothing
        Private _RECIBIDO_W As WhereParameter = Nothing
        Private _VALORDOMICILIO_W As WhereParameter = Nothing
        Private _PROPINAEFECTIVO_W As WhereParameter = Nothing
        ''' <summary>
        ''' Each cached property above reads and writes exactly one of these fields. A new column
        ''' needs a field here, a property above and a line in WhereClauseReset.
        ''' </summary>
        Private _MESA_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears the cache and the query's WHERE list together. If only the query were flushed,
        ''' the cached objects would still be returned but never re-added, and values set on them
        ''' would not reach the query. If only the cache were cleared, the old conditions would stay
        ''' and the next read would add a duplicate.
        ''' </summary>
        Public Sub WhereClauseReset()

            ' The fields are cleared one by one. A field left out would keep returning a parameter
            ' that the flush below removes from the query, and values set on it would no longer
            ' reach the query.
            _NUMERO_W = Nothing
            _MES_W = Nothing
            _ANULADO_W = Nothing
            _FECHA_W = Nothing
            _NIT_W = Nothing
            _VENCIMIENTO_W = Nothing
            _VENDEDOR_W = Nothing
            _TERMINAL_W = Nothing
            _VALOR_W = Nothing
            _DESCUENTO_W = Nothing
            _CODIGORETENCION_W = Nothing
            _RETEFUENTE_W = Nothing
            _ANTICIPOIVA_W = Nothing
            _IVA_W = Nothing
            _BODEGA_W = Nothing
            _ESPERA_W = Nothing
            _IMPRESO_W = Nothing
            _RETENCIONICA_W = Nothing
            _FECHACREACION_W = Nothing
            _CLAVEUSUARIO_W = Nothing
            _TRASLADO_GM_W = Nothing
            _PEDIDO_W = Nothing
            _ORDENCOMPRA_W = Nothing
            _ICOTERM_W = Nothing
            _PUERTOEMBARQUE_W = Nothing
            _PUERTOLLEGADA_W = Nothing
            _OBSERVACIONES_W = Nothing
            _OBSERVACIOND_W = Nothing
            _OBSERVACIONT_W = Nothing
            _OBSERVACIONC_W = Nothing
            _OBSERVACION_W = Nothing
            _PESONETO_W = Nothing
            _PESOBRUTO_W = Nothing
            _TOTALBULTOS_W = Nothing
            _ORIGINARIA_W = Nothing
            _PLAZO_W = Nothing
            _TASACAMBIO_W = Nothing
            _REMISION_W = Nothing
            _ANTICIPO_W = Nothing
            _CPAGO_W = Nothing
            _DIRECCIONENTREGA_W = Nothing
            _SERIALES_W = Nothing
            _DOCUMENTO_W = Nothing
            _NUM_DOC_ESPERA_W = Nothing
            _ZONA_W = Nothing
            _DOMICILIO_W = Nothing
            _FORMAPAGO_W = Nothing
            _PROPINA_W = Nothing
            _DEVUELTO_W = Nothing
            _RECIBIDO_W = Nothing
            _VALORDOMICILIO_W = Nothing
            _PROPINAEFECTIVO_W = Nothing
            ' This is the last of 53 assignments, one per field declared above.
            _MESA_W = Nothing
            ' The query-side flush comes after the fields are cleared, so the clause never hands
            ' out a parameter the query has already dropped.
            Me._entity.Query.FlushWhereParameters()

        End Sub

        ''' <summary>
        ''' Set once in the constructor; every condition in this clause goes to this entity's Query.
        ''' </summary>
        Private _entity As BusinessEntity
        ''' <summary>
        ''' WhereClauseReset does not clear this field. The tear-off holds no conditions, only the
        ''' clause reference, so it stays valid across resets.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter

    End Class	

    ''' <summary>
    ''' One WhereClause per entity, created on first access and dropped by FlushData.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                ' Passing Me gives each entity object its own clause and so its own cached
                ' conditions. Two entities never share a WhereClause.
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

    ''' <summary>
    ''' This is Nothing until Where is first read, and again after FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Builds the aggregate (select-list) parameters for the owning entity's Query, in the same way
    ''' WhereClause builds conditions: cached per column, or new on every read through TearOff.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            ' The Aggregate property always passes Me, so aggregates land on the same entity Query
            ' that this entity's WhereClause uses.
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created once per clause and reused. It has no state beyond the clause reference.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    ' Built on first use, either by TearOff or by any cached aggregate property
                    ' below.
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                return _tearOff
            End Get
        End Property

        #Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Every property read builds a new AggregateParameter and adds it to the query. Reading
        ''' TearOff.VALOR twice requests two aggregates over VALOR.
        ''' </summary>
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                ' The clause reference is the tear-off's only state, which lets one instance be
                ' reused for every read.
                Me._clause = clause
            End Sub
        
	        ''' <summary>
	        ''' Registration happens inside the getter, so any read adds a NUMERO aggregate to the
	        ''' query.
	        ''' </summary>
	        Public ReadOnly Property NUMERO() As AggregateParameter
                Get
                    ' Parameters.NUMERO yields a fresh Char(12) parameter. This aggregate
                    ' therefore shares no SqlParameter with a NUMERO condition built by the
                    ' WhereClause.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
                    ' Added before the caller configures it. The query keeps whatever the caller
                    ' later sets on this object.
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property MES() As AggregateParameter
                Get
                    ' Each read adds one MES aggregate with its own VarChar(6) parameter.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MES, Parameters.MES)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ANULADO() As AggregateParameter
                Get
                    ' Reading twice gives two ANULADO aggregates as two objects, each of which can
                    ' be configured differently.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property FECHA() As AggregateParameter
                Get
                    ' FECHA aggregates are built on the DateTime parameter, and one is added to
                    ' the query per read.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHA, Parameters.FECHA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property NIT() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NIT, Parameters.NIT)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property VENCIMIENTO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VENCIMIENTO, Parameters.VENCIMIENTO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property VENDEDOR() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VENDEDOR, Parameters.VENDEDOR)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property TERMINAL() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TERMINAL, Parameters.TERMINAL)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property VALOR() As AggregateParameter
                Get
                    ' Reading TearOff.VALOR once for each aggregate wanted is how more than one
                    ' VALOR aggregate gets into the query. Each read is its own registered object.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property DESCUENTO() As AggregateParameter
                Get
                    ' DESCUENTO aggregates carry the Decimal parameter. Like every tear-off read,
                    ' this one registers before the caller configures it.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property CODIGORETENCION() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGORETENCION, Parameters.CODIGORETENCION)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property RETEFUENTE() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RETEFUENTE, Parameters.RETEFUENTE)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ANTICIPOIVA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANTICIPOIVA, Parameters.ANTICIPOIVA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property IVA() As AggregateParameter
                Get
                    ' Each read registers one IVA aggregate. Three reads give three entries in the
                    ' query's aggregate list.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.IVA, Parameters.IVA)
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

	        Public ReadOnly Property ESPERA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ESPERA, Parameters.ESPERA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property IMPRESO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.IMPRESO, Parameters.IMPRESO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property RETENCIONICA() As AggregateParameter
                Get
                    ' The RETENCIONICA aggregate gets its own Decimal parameter, not shared with
                    ' any condition or save command.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RETENCIONICA, Parameters.RETENCIONICA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property FECHACREACION() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
                Get
                    ' CLAVEUSUARIO aggregates use a VarChar(8) parameter, created for this read
                    ' alone.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property TRASLADO_GM() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADO_GM, Parameters.TRASLADO_GM)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PEDIDO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PEDIDO, Parameters.PEDIDO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ORDENCOMPRA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ORDENCOMPRA, Parameters.ORDENCOMPRA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ICOTERM() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ICOTERM, Parameters.ICOTERM)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PUERTOEMBARQUE() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PUERTOEMBARQUE, Parameters.PUERTOEMBARQUE)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PUERTOLLEGADA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PUERTOLLEGADA, Parameters.PUERTOLLEGADA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property OBSERVACIONES() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property OBSERVACIOND() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIOND, Parameters.OBSERVACIOND)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property OBSERVACIONT() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONT, Parameters.OBSERVACIONT)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property OBSERVACIONC() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONC, Parameters.OBSERVACIONC)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property OBSERVACION() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACION, Parameters.OBSERVACION)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PESONETO() As AggregateParameter
                Get
                    ' PESONETO and PESOBRUTO aggregates are separate objects, each added on its
                    ' own read.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PESONETO, Parameters.PESONETO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PESOBRUTO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PESOBRUTO, Parameters.PESOBRUTO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property TOTALBULTOS() As AggregateParameter
                Get
                    ' TOTALBULTOS aggregates use the Decimal parameter, matching the Decimal
                    ' property.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TOTALBULTOS, Parameters.TOTALBULTOS)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ORIGINARIA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ORIGINARIA, Parameters.ORIGINARIA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PLAZO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PLAZO, Parameters.PLAZO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property TASACAMBIO() As AggregateParameter
                Get
                    ' Every read adds a TASACAMBIO aggregate with a new Decimal parameter.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property REMISION() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REMISION, Parameters.REMISION)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ANTICIPO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANTICIPO, Parameters.ANTICIPO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property CPAGO() As AggregateParameter
                Get
                    ' CPAGO aggregates use an Int parameter.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CPAGO, Parameters.CPAGO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property DIRECCIONENTREGA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DIRECCIONENTREGA, Parameters.DIRECCIONENTREGA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property SERIALES() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SERIALES, Parameters.SERIALES)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property DOCUMENTO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property ZONA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property DOMICILIO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOMICILIO, Parameters.DOMICILIO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property FORMAPAGO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FORMAPAGO, Parameters.FORMAPAGO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PROPINA() As AggregateParameter
                Get
                    ' PROPINA aggregates use a Decimal parameter, while PROPINAEFECTIVO aggregates
                    ' use Int.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PROPINA, Parameters.PROPINA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property DEVUELTO() As AggregateParameter
                Get
                    ' DEVUELTO and RECIBIDO below are both Decimal, and each read of either adds
                    ' one aggregate.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DEVUELTO, Parameters.DEVUELTO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property RECIBIDO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RECIBIDO, Parameters.RECIBIDO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property VALORDOMICILIO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALORDOMICILIO, Parameters.VALORDOMICILIO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property PROPINAEFECTIVO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PROPINAEFECTIVO, Parameters.PROPINAEFECTIVO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

	        Public ReadOnly Property MESA() As AggregateParameter
                Get
                    ' This is the last of the 53 aggregate tear-off properties. A new column needs
                    ' its own entry here and a cached counterpart below.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MESA, Parameters.MESA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back reference used to reach the enclosing clause's private _entity.
            ''' </summary>
            Private _clause as AggregateClause
        End Class
        #End Region	

	    ''' <summary>
	    ''' The first read registers through TearOff and caches the result. Later reads return the
	    ''' same aggregate, so only one NUMERO aggregate comes from this path until
	    ''' AggregateClauseReset.
	    ''' </summary>
	    Public ReadOnly Property NUMERO() As AggregateParameter 
            Get
                ' The Nothing test keeps this path to one NUMERO aggregate until
                ' AggregateClauseReset clears the field.
                If _NUMERO_W Is Nothing Then
                    ' The field receives the object the tear-off has just registered, so the cache
                    ' and the query's list refer to the same aggregate.
                    _NUMERO_W = TearOff.NUMERO
                End If
                Return _NUMERO_W
            End Get
        End Property

	    Public ReadOnly Property MES() As AggregateParameter 
            Get
                If _MES_W Is Nothing Then
                    ' After AggregateClauseReset, the next read adds a fresh MES aggregate.
                    _MES_W = TearOff.MES
                End If
                Return _MES_W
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

	    Public ReadOnly Property FECHA() As AggregateParameter 
            Get
                If _FECHA_W Is Nothing Then
                    ' Only the first read of Aggregate.FECHA registers. Later reads return the
                    ' cached object, even if the caller has changed it since.
                    _FECHA_W = TearOff.FECHA
                End If
                Return _FECHA_W
            End Get
        End Property

	    Public ReadOnly Property NIT() As AggregateParameter 
            Get
                If _NIT_W Is Nothing Then
                    ' The cached NIT aggregate is separate from the cached NIT condition in
                    ' WhereClause. Reading one never creates the other.
                    _NIT_W = TearOff.NIT
                End If
                Return _NIT_W
            End Get
        End Property

	    Public ReadOnly Property VENCIMIENTO() As AggregateParameter 
            Get
                If _VENCIMIENTO_W Is Nothing Then
                    _VENCIMIENTO_W = TearOff.VENCIMIENTO
                End If
                Return _VENCIMIENTO_W
            End Get
        End Property

	    Public ReadOnly Property VENDEDOR() As AggregateParameter 
            Get
                If _VENDEDOR_W Is Nothing Then
                    _VENDEDOR_W = TearOff.VENDEDOR
                End If
                Return _VENDEDOR_W
            End Get
        End Property

	    Public ReadOnly Property TERMINAL() As AggregateParameter 
            Get
                If _TERMINAL_W Is Nothing Then
                    _TERMINAL_W = TearOff.TERMINAL
                End If
                Return _TERMINAL_W
            End Get
        End Property

	    ''' <summary>
	    ''' One cached VALOR aggregate. A second aggregate over VALOR (for example a sum and a
	    ''' count) needs TearOff.VALOR.
	    ''' </summary>
	    Public ReadOnly Property VALOR() As AggregateParameter 
            Get
                If _VALOR_W Is Nothing Then
                    _VALOR_W = TearOff.VALOR
                End If
                Return _VALOR_W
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

	    Public ReadOnly Property CODIGORETENCION() As AggregateParameter 
            Get
                If _CODIGORETENCION_W Is Nothing Then
                    _CODIGORETENCION_W = TearOff.CODIGORETENCION
                End If
                Return _CODIGORETENCION_W
            End Get
        End Property

	    Public ReadOnly Property RETEFUENTE() As AggregateParameter 
            Get
                If _RETEFUENTE_W Is Nothing Then
                    _RETEFUENTE_W = TearOff.RETEFUENTE
                End If
                Return _RETEFUENTE_W
            End Get
        End Property

	    Public ReadOnly Property ANTICIPOIVA() As AggregateParameter 
            Get
                If _ANTICIPOIVA_W Is Nothing Then
                    _ANTICIPOIVA_W = TearOff.ANTICIPOIVA
                End If
                Return _ANTICIPOIVA_W
            End Get
        End Property

	    Public ReadOnly Property IVA() As AggregateParameter 
            Get
                If _IVA_W Is Nothing Then
                    ' A second IVA aggregate has to come from TearOff.IVA, since this property
                    ' keeps returning the first one.
                    _IVA_W = TearOff.IVA
                End If
                Return _IVA_W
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

	    Public ReadOnly Property ESPERA() As AggregateParameter 
            Get
                If _ESPERA_W Is Nothing Then
                    _ESPERA_W = TearOff.ESPERA
                End If
                Return _ESPERA_W
            End Get
        End Property

	    Public ReadOnly Property IMPRESO() As AggregateParameter 
            Get
                If _IMPRESO_W Is Nothing Then
                    _IMPRESO_W = TearOff.IMPRESO
                End If
                Return _IMPRESO_W
            End Get
        End Property

	    Public ReadOnly Property RETENCIONICA() As AggregateParameter 
            Get
                If _RETENCIONICA_W Is Nothing Then
                    _RETENCIONICA_W = TearOff.RETENCIONICA
                End If
                Return _RETENCIONICA_W
            End Get
        End Property

	    Public ReadOnly Property FECHACREACION() As AggregateParameter 
            Get
                If _FECHACREACION_W Is Nothing Then
                    _FECHACREACION_W = TearOff.FECHACREACION
                End If
                Return _FECHACREACION_W
            End Get
        End Property

	    Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter 
            Get
                If _CLAVEUSUARIO_W Is Nothing Then
                    _CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
                End If
                Return _CLAVEUSUARIO_W
            End Get
        End Property

	    Public ReadOnly Property TRASLADO_GM() As AggregateParameter 
            Get
                If _TRASLADO_GM_W Is Nothing Then
                    ' One cached TRASLADO_GM aggregate per clause, built on the Int parameter.
                    _TRASLADO_GM_W = TearOff.TRASLADO_GM
                End If
                Return _TRASLADO_GM_W
            End Get
        End Property

	    Public ReadOnly Property PEDIDO() As AggregateParameter 
            Get
                If _PEDIDO_W Is Nothing Then
                    _PEDIDO_W = TearOff.PEDIDO
                End If
                Return _PEDIDO_W
            End Get
        End Property

	    Public ReadOnly Property ORDENCOMPRA() As AggregateParameter 
            Get
                If _ORDENCOMPRA_W Is Nothing Then
                    _ORDENCOMPRA_W = TearOff.ORDENCOMPRA
                End If
                Return _ORDENCOMPRA_W
            End Get
        End Property

	    Public ReadOnly Property ICOTERM() As AggregateParameter 
            Get
                If _ICOTERM_W Is Nothing Then
                    _ICOTERM_W = TearOff.ICOTERM
                End If
                Return _ICOTERM_W
            End Get
        End Property

	    Public ReadOnly Property PUERTOEMBARQUE() As AggregateParameter 
            Get
                If _PUERTOEMBARQUE_W Is Nothing Then
                    _PUERTOEMBARQUE_W = TearOff.PUERTOEMBARQUE
                End If
                Return _PUERTOEMBARQUE_W
            End Get
        End Property

	    Public ReadOnly Property PUERTOLLEGADA() As AggregateParameter 
            Get
                If _PUERTOLLEGADA_W Is Nothing Then
                    _PUERTOLLEGADA_W = TearOff.PUERTOLLEGADA
                End If
                Return _PUERTOLLEGADA_W
            End Get
        End Property

	    Public ReadOnly Property OBSERVACIONES() As AggregateParameter 
            Get
                If _OBSERVACIONES_W Is Nothing Then
                    _OBSERVACIONES_W = TearOff.OBSERVACIONES
                End If
                Return _OBSERVACIONES_W
            End Get
        End Property

	    Public ReadOnly Property OBSERVACIOND() As AggregateParameter 
            Get
                If _OBSERVACIOND_W Is Nothing Then
                    _OBSERVACIOND_W = TearOff.OBSERVACIOND
                End If
                Return _OBSERVACIOND_W
            End Get
        End Property

	    Public ReadOnly Property OBSERVACIONT() As AggregateParameter 
            Get
                If _OBSERVACIONT_W Is Nothing Then
                    _OBSERVACIONT_W = TearOff.OBSERVACIONT
                End If
                Return _OBSERVACIONT_W
            End Get
        End Property

	    Public ReadOnly Property OBSERVACIONC() As AggregateParameter 
            Get
                If _OBSERVACIONC_W Is Nothing Then
                    _OBSERVACIONC_W = TearOff.OBSERVACIONC
                End If
                Return _OBSERVACIONC_W
            End Get
        End Property

	    Public ReadOnly Property OBSERVACION() As AggregateParameter 
            Get
                If _OBSERVACION_W Is Nothing Then
                    _OBSERVACION_W = TearOff.OBSERVACION
                End If
                Return _OBSERVACION_W
            End Get
        End Property

	    Public ReadOnly Property PESONETO() As AggregateParameter 
            Get
                If _PESONETO_W Is Nothing Then
                    ' The cached PESONETO aggregate is independent of PESOBRUTO's cache.
                    _PESONETO_W = TearOff.PESONETO
                End If
                Return _PESONETO_W
            End Get
        End Property

	    Public ReadOnly Property PESOBRUTO() As AggregateParameter 
            Get
                If _PESOBRUTO_W Is Nothing Then
                    _PESOBRUTO_W = TearOff.PESOBRUTO
                End If
                Return _PESOBRUTO_W
            End Get
        End Property

	    Public ReadOnly Property TOTALBULTOS() As AggregateParameter 
            Get
                If _TOTALBULTOS_W Is Nothing Then
                    _TOTALBULTOS_W = TearOff.TOTALBULTOS
                End If
                Return _TOTALBULTOS_W
            End Get
        End Property

	    Public ReadOnly Property ORIGINARIA() As AggregateParameter 
            Get
                If _ORIGINARIA_W Is Nothing Then
                    _ORIGINARIA_W = TearOff.ORIGINARIA
                End If
                Return _ORIGINARIA_W
            End Get
        End Property

	    Public ReadOnly Property PLAZO() As AggregateParameter 
            Get
                If _PLAZO_W Is Nothing Then
                    _PLAZO_W = TearOff.PLAZO
                End If
                Return _PLAZO_W
            End Get
        End Property

	    Public ReadOnly Property TASACAMBIO() As AggregateParameter 
            Get
                If _TASACAMBIO_W Is Nothing Then
                    ' The first read registers the TASACAMBIO aggregate. Later reads add nothing.
                    _TASACAMBIO_W = TearOff.TASACAMBIO
                End If
                Return _TASACAMBIO_W
            End Get
        End Property

	    Public ReadOnly Property REMISION() As AggregateParameter 
            Get
                If _REMISION_W Is Nothing Then
                    _REMISION_W = TearOff.REMISION
                End If
                Return _REMISION_W
            End Get
        End Property

	    Public ReadOnly Property ANTICIPO() As AggregateParameter 
            Get
                If _ANTICIPO_W Is Nothing Then
                    _ANTICIPO_W = TearOff.ANTICIPO
                End If
                Return _ANTICIPO_W
            End Get
        End Property

	    Public ReadOnly Property CPAGO() As AggregateParameter 
            Get
                If _CPAGO_W Is Nothing Then
                    _CPAGO_W = TearOff.CPAGO
                End If
                Return _CPAGO_W
            End Get
        End Property

	    Public ReadOnly Property DIRECCIONENTREGA() As AggregateParameter 
            Get
                If _DIRECCIONENTREGA_W Is Nothing Then
                    _DIRECCIONENTREGA_W = TearOff.DIRECCIONENTREGA
                End If
                Return _DIRECCIONENTREGA_W
            End Get
        End Property

	    Public ReadOnly Property SERIALES() As AggregateParameter 
            Get
                If _SERIALES_W Is Nothing Then
                    _SERIALES_W = TearOff.SERIALES
                End If
                Return _SERIALES_W
            End Get
        End Property

	    Public ReadOnly Property DOCUMENTO() As AggregateParameter 
            Get
                If _DOCUMENTO_W Is Nothing Then
                    _DOCUMENTO_W = TearOff.DOCUMENTO
                End If
                Return _DOCUMENTO_W
            End Get
        End Property

	    Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter 
            Get
                If _NUM_DOC_ESPERA_W Is Nothing Then
                    _NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
                End If
                Return _NUM_DOC_ESPERA_W
            End Get
        End Property

	    Public ReadOnly Property ZONA() As AggregateParameter 
            Get
                If _ZONA_W Is Nothing Then
                    _ZONA_W = TearOff.ZONA
                End If
                Return _ZONA_W
            End Get
        End Property

	    Public ReadOnly Property DOMICILIO() As AggregateParameter 
            Get
                If _DOMICILIO_W Is Nothing Then
                    _DOMICILIO_W = TearOff.DOMICILIO
                End If
                Return _DOMICILIO_W
            End Get
        End Property

	    Public ReadOnly Property FORMAPAGO() As AggregateParameter 
            Get
                If _FORMAPAGO_W Is Nothing Then
                    _FORMAPAGO_W = TearOff.FORMAPAGO
                End If
                Return _FORMAPAGO_W
            End Get
        End Property

	    Public ReadOnly Property PROPINA() As AggregateParameter 
            Get
                If _PROPINA_W Is Nothing Then
                    ' PROPINA and PROPINAEFECTIVO each have their own cache field and their own
                    ' aggregate.
                    _PROPINA_W = TearOff.PROPINA
                End If
                Return _PROPINA_W
            End Get
        End Property

	    Public ReadOnly Property DEVUELTO() As AggregateParameter 
            Get
                If _DEVUELTO_W Is Nothing Then
                    _DEVUELTO_W = TearOff.DEVUELTO
                End If
                Return _DEVUELTO_W
            End Get
        End Property

	    Public ReadOnly Property RECIBIDO() As AggregateParameter 
            Get
                If _RECIBIDO_W Is Nothing Then
                    _RECIBIDO_W = TearOff.RECIBIDO
                End If
                Return _RECIBIDO_W
            End Get
        End Property

	    Public ReadOnly Property VALORDOMICILIO() As AggregateParameter 
            Get
                If _VALORDOMICILIO_W Is Nothing Then
                    _VALORDOMICILIO_W = TearOff.VALORDOMICILIO
                End If
                Return _VALORDOMICILIO_W
            End Get
        End Property

	    Public ReadOnly Property PROPINAEFECTIVO() As AggregateParameter 
            Get
                If _PROPINAEFECTIVO_W Is Nothing Then
                    _PROPINAEFECTIVO_W = TearOff.PROPINAEFECTIVO
                End If
                Return _PROPINAEFECTIVO_W
            End Get
        End Property

	    Public ReadOnly Property MESA() As AggregateParameter 
            Get
                If _MESA_W Is Nothing Then
                    ' This is the last cached aggregate property. It relies on _MESA_W below and
                    ' on its line in AggregateClauseReset.
                    _MESA_W = TearOff.MESA
                End If
                Return _MESA_W
            End Get
        End Property

        ''' <summary>
        ''' These fields are separate from the WhereClause fields of the same names. Resetting one
        ''' clause leaves the other untouched.
        ''' </summary>
        Private _NUMERO_W As AggregateParameter = Nothing
        ''' <summary>
        ''' Like _NUMERO_W above, this field holds only the object that the MES property registered.
        ''' TearOff aggregates are never stored in it.
        ''' </summary>
        Private _MES_W As AggregateParameter = Nothing
        Private _ANULADO_W As AggregateParameter = Nothing
        Private _FECHA_W As AggregateParameter = Nothing
        Private _NIT_W As AggregateParameter = Nothing
        Private _VENCIMIENTO_W As AggregateParameter = Nothing
        Private _VENDEDOR_W As AggregateParameter = Nothing
        Private _TERMINAL_W As AggregateParameter = Nothing
        Private _VALOR_W As AggregateParameter = Nothing
        Private _DESCUENTO_W As AggregateParameter = Nothing
        Private _CODIGORETENCION_W As AggregateParameter = Nothing
        Private _RETEFUENTE_W As AggregateParameter = Nothing
        Private _ANTICIPOIVA_W As AggregateParameter = Nothing
        Private _IVA_W As AggregateParameter = Nothing
        Private _BODEGA_W As AggregateParameter = Nothing
        Private _ESPERA_W As AggregateParameter = Nothing
        Private _IMPRESO_W As AggregateParameter = Nothing
        Private _RETENCIONICA_W As AggregateParameter = Nothing
        Private _FECHACREACION_W As AggregateParameter = Nothing
        Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
        Private _TRASLADO_GM_W As AggregateParameter = Nothing
        Private _PEDIDO_W As AggregateParameter = Nothing
        Private _ORDENCOMPRA_W As AggregateParameter = Nothing
        Private _ICOTERM_W As AggregateParameter = Nothing
        Private _PUERTOEMBARQUE_W As AggregateParameter = Nothing
        Private _PUERTOLLEGADA_W As AggregateParameter = Nothing
        Private _OBSERVACIONES_W As AggregateParameter = Nothing
        Private _OBSERVACIOND_W As AggregateParameter = Nothing
        Private _OBSERVACIONT_W As AggregateParameter = Nothing
        Private _OBSERVACIONC_W As AggregateParameter = Nothing
        Private _OBSERVACION_W As AggregateParameter = Nothing
        Private _PESONETO_W As AggregateParameter = Nothing
        Private _PESOBRUTO_W As AggregateParameter = Nothing
        Private _TOTALBULTOS_W As AggregateParameter = Nothing
        Private _ORIGINARIA_W As AggregateParameter = Nothing
        Private _PLAZO_W As AggregateParameter = Nothing
        Private _TASACAMBIO_W As AggregateParameter = Nothing
        Private _REMISION_W As AggregateParameter = Nothing
        Private _ANTICIPO_W As AggregateParameter = Nothing
        Private _CPAGO_W As AggregateParameter = Nothing
        Private _DIRECCIONENTREGA_W As AggregateParameter = Nothing
        Private _SERIALES_W As AggregateParameter = Nothing
        Private _DOCUMENTO_W As AggregateParameter = Nothing
        Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
        Private _ZONA_W As AggregateParameter = Nothing
        Private _DOMICILIO_W As AggregateParameter = Nothing
        Private _FORMAPAGO_W As AggregateParameter = Nothing
        Private _PROPINA_W As AggregateParameter = Nothing
        Private _DEVUELTO_W As AggregateParameter = Nothing
        Private _RECIBIDO_W As AggregateParameter = Nothing
        Private _VALORDOMICILIO_W As AggregateParameter = Nothing
        Private _PROPINAEFECTIVO_W As AggregateParameter = Nothing
        ''' <summary>
        ''' There are 53 fields in all, matching the 53 cached aggregate properties and the 53
        ''' assignments in AggregateClauseReset.
        ''' </summary>
        Private _MESA_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cached aggregates and the query's aggregate list together, for the same
        ''' reason as WhereClauseReset. Flushing only one side leaves stale objects or duplicate
        ''' aggregates.
        ''' </summary>
        Public Sub AggregateClauseReset()

            ' Clearing starts here and covers every field before the query's list is flushed. A
            ' field left out would keep returning an aggregate that is no longer in the query.
            _NUMERO_W = Nothing
            _MES_W = Nothing
            _ANULADO_W = Nothing
            _FECHA_W = Nothing
            _NIT_W = Nothing
            _VENCIMIENTO_W = Nothing
            _VENDEDOR_W = Nothing
            _TERMINAL_W = Nothing
            _VALOR_W = Nothing
            _DESCUENTO_W = Nothing
            _CODIGORETENCION_W = Nothing
            _RETEFUENTE_W = Nothing
            _ANTICIPOIVA_W = Nothing
            _IVA_W = Nothing
            _BODEGA_W = Nothing
            _ESPERA_W = Nothing
            _IMPRESO_W = Nothing
            _RETENCIONICA_W = Nothing
            _FECHACREACION_W = Nothing
            _CLAVEUSUARIO_W = Nothing
            _TRASLADO_GM_W = Nothing
            _PEDIDO_W = Nothing
            _ORDENCOMPRA_W = Nothing
            _ICOTERM_W = Nothing
            _PUERTOEMBARQUE_W = Nothing
            _PUERTOLLEGADA_W = Nothing
            _OBSERVACIONES_W = Nothing
            _OBSERVACIOND_W = Nothing
            _OBSERVACIONT_W = Nothing
            _OBSERVACIONC_W = Nothing
            _OBSERVACION_W = Nothing
            _PESONETO_W = Nothing
            _PESOBRUTO_W = Nothing
            _TOTALBULTOS_W = Nothing
            _ORIGINARIA_W = Nothing
            _PLAZO_W = Nothing
            _TASACAMBIO_W = Nothing
            _REMISION_W = Nothing
            _ANTICIPO_W = Nothing
            _CPAGO_W = Nothing
            _DIRECCIONENTREGA_W = Nothing
            _SERIALES_W = Nothing
            _DOCUMENTO_W = Nothing
            _NUM_DOC_ESPERA_W = Nothing
            _ZONA_W = Nothing
            _DOMICILIO_W = Nothing
            _FORMAPAGO_W = Nothing
            _PROPINA_W = Nothing
            _DEVUELTO_W = Nothing
            _RECIBIDO_W = Nothing
            _VALORDOMICILIO_W = Nothing
            _PROPINAEFECTIVO_W = Nothing
            ' This is the last of the 53 cleared fields.
            _MESA_W = Nothing
            ' Runs after the fields are cleared, so no cached aggregate outlives its entry in the
            ' query.
            Me._entity.Query.FlushAggregateParameters()

        End Sub

        ''' <summary>
        ''' Set once in the constructor. Every aggregate built through this clause goes to this
        ''' entity's Query.
        ''' </summary>
        Private _entity As BusinessEntity
        ''' <summary>
        ''' Not cleared by AggregateClauseReset, because the tear-off keeps no aggregates of its
        ''' own.
        ''' </summary>
        Private _tearOff As TearOffAggregateParameter

    End Class	

    ''' <summary>
    ''' One AggregateClause per entity, created on first access and dropped by FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                ' Passing Me gives each entity object its own AggregateClause and cached
                ' aggregates, so two entities never share them.
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    ''' <summary>
    ''' This is Nothing until Aggregate is first read, and again after FlushData.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Loads and saves both go through the TBLFACTURASTMP table name. Both values are set here, so
	''' they are in place before any Load or save call.
	''' </summary>
	Public Sub New()
		' A derived class's constructor body runs after this one. A derived class can therefore
		' assign a different QuerySource or MappingName here, and that later value is the one
		' kept.
		Me.QuerySource = "TBLFACTURASTMP"
		Me.MappingName = "TBLFACTURASTMP"
	End Sub

	''' <summary>
	''' Only delegates to the base class. It is an override point for derived classes.
	''' </summary>
	Public Overrides Sub AddNew()
		' Derived classes that override AddNew still reach the base behavior only if they call
		' MyBase.AddNew themselves.
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' The clause objects are dropped before the base flush, so the next Where or Aggregate access
	''' builds new clauses that register on the query as it stands after the flush.
	''' </summary>
	Public Overrides Sub FlushData()
		' Dropping the clause also drops its cached WhereParameter objects. Reads through Where
		' after this call start with empty caches instead of returning objects from before the
		' flush.
		Me._whereClause = nothing
		' The same applies to aggregates: the next Aggregate read builds a new clause with empty
		' caches.
		Me._aggregateClause = nothing
		' The base flush runs only after both clause references are cleared. A derived override
		' that calls MyBase.FlushData gets the clears and the base flush in that order.
		MyBase.FlushData()
	End Sub
		
	''' <summary>
	''' Loads every row through the LoadAll procedure. No parameters are passed, so a procedure that
	''' expects any argument fails here.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' Nothing rather than an empty dictionary, so LoadFromSql receives no parameter collection
		' at all for this call.
		Dim parameters As ListDictionary = Nothing
	
		' The brackets enclose the prefix and the procedure name together, so SQL Server reads the
		' whole string as one quoted identifier.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASTMPLoadAll]", parameters, CommandType.StoredProcedure)
		
	End Function

	''' <summary>
	''' Loads the row whose NUMERO matches. The value is sent as Char(12), so it is compared as a
	''' 12-character, space-padded string.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal NUMERO As String) As Boolean

		' The dictionary holds a single entry. This method does not inspect the key, so any
		' string, including an over-long one, is passed on to the parameter as given.
		Dim parameters As ListDictionary = New ListDictionary()
		' The dictionary key is the SqlParameter object itself. Each call builds a fresh one
		' through Parameters.NUMERO, so no parameter object is shared between calls.
		parameters.Add(_TBLFACTURASTMP.Parameters.NUMERO, NUMERO)

		' Returns LoadFromSql's Boolean unchanged, with nothing added to or taken from its
		' meaning. The procedure name follows the same bracket pattern as LoadAll.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASTMPLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Protected, so only this class and derived entities build these parameters. Every member
	''' returns a new SqlParameter on each read. An SqlParameter can belong to only one
	''' SqlParameterCollection, so fresh objects let the insert, update and delete commands each
	''' hold their own. Of the 53 parameters, one is Char, 25 VarChar, 8 Int, 16 Decimal and 3
	''' DateTime.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Read in LoadByPrimaryKey, GetDeleteCommand, CreateParameters and the NUMERO tear-offs.
		''' Because each read is new, none of these callers sees what another set on its parameter.
		''' </summary>
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				' Fixed-length Char(12). On the server a shorter value is padded with spaces, so
				' "A1" is stored as "A1" followed by ten spaces. Text beyond 12 characters is cut
				' off when sent.
				Return New SqlParameter("@NUMERO", SqlDbType.Char, 12)
			End Get
		End Property

		Public Shared ReadOnly Property MES As SqlParameter
			Get
				' VarChar(6): text longer than 6 characters is cut to 6 when sent. "2024012" would
				' go out as "202401".
				Return New SqlParameter("@MES", SqlDbType.VarChar, 6)
			End Get
		End Property

		Public Shared ReadOnly Property ANULADO As SqlParameter
			Get
				' Size 0 has no effect for Int. The value is a 32-bit integer, matching the
				' Integer type of the ANULADO property.
				Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FECHA As SqlParameter
			Get
				' SQL Server datetime starts far later than DateTime.MinValue and rounds times to
				' about 1/300 of a second. A default .NET DateTime sent here is rejected, and
				' sub-millisecond detail is lost.
				Return New SqlParameter("@FECHA", SqlDbType.DateTime, 0)
			End Get
		End Property

		''' <summary>
		''' NIT gets a new VarChar(20) parameter on every read, for conditions, aggregates and save
		''' commands alike.
		''' </summary>
		Public Shared ReadOnly Property NIT As SqlParameter
			Get
				' VarChar(20): values longer than 20 characters are cut to 20 when sent.
				Return New SqlParameter("@NIT", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property VENCIMIENTO As SqlParameter
			Get
				' Same datetime range and rounding rules as FECHA.
				Return New SqlParameter("@VENCIMIENTO", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property VENDEDOR As SqlParameter
			Get
				' VarChar(4): a seller code longer than 4 characters is cut to its first 4.
				' "ABCDE" is sent as "ABCD".
				Return New SqlParameter("@VENDEDOR", SqlDbType.VarChar, 4)
			End Get
		End Property

		Public Shared ReadOnly Property TERMINAL As SqlParameter
			Get
				' VarChar(3): longer values are cut to 3 characters when sent.
				Return New SqlParameter("@TERMINAL", SqlDbType.VarChar, 3)
			End Get
		End Property

		Public Shared ReadOnly Property VALOR As SqlParameter
			Get
				' Size 0 with no precision or scale set here. This file fixes no number of decimal
				' places for VALOR.
				Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property DESCUENTO As SqlParameter
			Get
				' Same decimal setup as VALOR: no precision or scale set here.
				Return New SqlParameter("@DESCUENTO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CODIGORETENCION As SqlParameter
			Get
				' VarChar(2): only the first two characters are sent.
				Return New SqlParameter("@CODIGORETENCION", SqlDbType.VarChar, 2)
			End Get
		End Property

		Public Shared ReadOnly Property RETEFUENTE As SqlParameter
			Get
				' Decimal with no precision or scale set here, like the other money columns.
				Return New SqlParameter("@RETEFUENTE", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property ANTICIPOIVA As SqlParameter
			Get
				' Decimal, matching the Decimal ANTICIPOIVA property, with no precision or scale
				' set here.
				Return New SqlParameter("@ANTICIPOIVA", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property IVA As SqlParameter
			Get
				' Decimal, matching the Decimal IVA property, and set up the same way as VALOR.
				Return New SqlParameter("@IVA", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				' VarChar(3): longer values are cut to 3 characters.
				Return New SqlParameter("@BODEGA", SqlDbType.VarChar, 3)
			End Get
		End Property

		Public Shared ReadOnly Property ESPERA As SqlParameter
			Get
				' Int. The ESPERA property is a 32-bit Integer to match.
				Return New SqlParameter("@ESPERA", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property IMPRESO As SqlParameter
			Get
				' Int. The IMPRESO property is a 32-bit Integer to match.
				Return New SqlParameter("@IMPRESO", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property RETENCIONICA As SqlParameter
			Get
				' Decimal, matching the Decimal RETENCIONICA property.
				Return New SqlParameter("@RETENCIONICA", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				' Same datetime range and rounding rules as FECHA.
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				' VarChar(8): longer values are cut to 8 characters when sent.
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.VarChar, 8)
			End Get
		End Property

		Public Shared ReadOnly Property TRASLADO_GM As SqlParameter
			Get
				' Int, matching the Integer TRASLADO_GM property.
				Return New SqlParameter("@TRASLADO_GM", SqlDbType.Int, 0)
			End Get
		End Property

		''' <summary>
		''' Used for conditions and saves on PEDIDO. It is separate from Parameters.NUMERO even
		''' though both are 12 characters wide.
		''' </summary>
		Public Shared ReadOnly Property PEDIDO As SqlParameter
			Get
				' VarChar(12), unlike the fixed Char(12) of NUMERO. Values are not space-padded on
				' the server; anything beyond 12 characters is cut.
				Return New SqlParameter("@PEDIDO", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property ORDENCOMPRA As SqlParameter
			Get
				' VarChar(30): longer values are cut to 30 characters.
				Return New SqlParameter("@ORDENCOMPRA", SqlDbType.VarChar, 30)
			End Get
		End Property

		Public Shared ReadOnly Property ICOTERM As SqlParameter
			Get
				' VarChar(20): longer values are cut to 20 characters.
				Return New SqlParameter("@ICOTERM", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property PUERTOEMBARQUE As SqlParameter
			Get
				' VarChar(15): longer values are cut to 15 characters.
				Return New SqlParameter("@PUERTOEMBARQUE", SqlDbType.VarChar, 15)
			End Get
		End Property

		Public Shared ReadOnly Property PUERTOLLEGADA As SqlParameter
			Get
				' VarChar(15): longer values are cut to 15 characters.
				Return New SqlParameter("@PUERTOLLEGADA", SqlDbType.VarChar, 15)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				' VarChar(98): text beyond 98 characters is lost when sent.
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 98)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIOND As SqlParameter
			Get
				' VarChar(150), the widest of the observation columns. Text beyond 150 characters
				' is lost.
				Return New SqlParameter("@OBSERVACIOND", SqlDbType.VarChar, 150)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONT As SqlParameter
			Get
				' VarChar(98): text beyond 98 characters is lost when sent.
				Return New SqlParameter("@OBSERVACIONT", SqlDbType.VarChar, 98)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONC As SqlParameter
			Get
				' VarChar(98): text beyond 98 characters is lost when sent.
				Return New SqlParameter("@OBSERVACIONC", SqlDbType.VarChar, 98)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACION As SqlParameter
			Get
				' VarChar(70), narrower than the other observation columns. Text beyond 70
				' characters is lost.
				Return New SqlParameter("@OBSERVACION", SqlDbType.VarChar, 70)
			End Get
		End Property

		Public Shared ReadOnly Property PESONETO As SqlParameter
			Get
				' Decimal with no precision or scale set here.
				Return New SqlParameter("@PESONETO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PESOBRUTO As SqlParameter
			Get
				' Decimal like PESONETO, so both weight columns are sent the same way.
				Return New SqlParameter("@PESOBRUTO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property TOTALBULTOS As SqlParameter
			Get
				' Decimal, not Int, so fractional package counts pass through unchanged.
				Return New SqlParameter("@TOTALBULTOS", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property ORIGINARIA As SqlParameter
			Get
				' Int, matching the Integer ORIGINARIA property.
				Return New SqlParameter("@ORIGINARIA", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PLAZO As SqlParameter
			Get
				' Decimal, not Int, so PLAZO can carry a fractional value.
				Return New SqlParameter("@PLAZO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property TASACAMBIO As SqlParameter
			Get
				' Decimal with no precision or scale set here. The number of decimal places kept
				' depends on the procedure's parameter.
				Return New SqlParameter("@TASACAMBIO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property REMISION As SqlParameter
			Get
				' VarChar(50): longer values are cut to 50 characters.
				Return New SqlParameter("@REMISION", SqlDbType.VarChar, 50)
			End Get
		End Property

		Public Shared ReadOnly Property ANTICIPO As SqlParameter
			Get
				' Decimal, matching the ANTICIPO property. It is separate from the ANTICIPOIVA
				' parameter.
				Return New SqlParameter("@ANTICIPO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CPAGO As SqlParameter
			Get
				' Int, matching the Integer CPAGO property.
				Return New SqlParameter("@CPAGO", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property DIRECCIONENTREGA As SqlParameter
			Get
				' VarChar(30): a delivery address longer than 30 characters is cut to 30.
				Return New SqlParameter("@DIRECCIONENTREGA", SqlDbType.VarChar, 30)
			End Get
		End Property

		Public Shared ReadOnly Property SERIALES As SqlParameter
			Get
				' Int, matching the Integer SERIALES property.
				Return New SqlParameter("@SERIALES", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property DOCUMENTO As SqlParameter
			Get
				' VarChar(12): longer values are cut to 12 characters.
				Return New SqlParameter("@DOCUMENTO", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				' VarChar(12): longer values are cut to 12 characters.
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				' VarChar(3): longer values are cut to 3 characters.
				Return New SqlParameter("@ZONA", SqlDbType.VarChar, 3)
			End Get
		End Property

		Public Shared ReadOnly Property DOMICILIO As SqlParameter
			Get
				' VarChar(6): longer values are cut to 6 characters.
				Return New SqlParameter("@DOMICILIO", SqlDbType.VarChar, 6)
			End Get
		End Property

		Public Shared ReadOnly Property FORMAPAGO As SqlParameter
			Get
				' VarChar(2): only the first two characters are sent.
				Return New SqlParameter("@FORMAPAGO", SqlDbType.VarChar, 2)
			End Get
		End Property

		Public Shared ReadOnly Property PROPINA As SqlParameter
			Get
				' Decimal, unlike PROPINAEFECTIVO, which is Int.
				Return New SqlParameter("@PROPINA", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property DEVUELTO As SqlParameter
			Get
				' Decimal, matching the DEVUELTO property.
				Return New SqlParameter("@DEVUELTO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property RECIBIDO As SqlParameter
			Get
				' Decimal, matching the RECIBIDO property. It is set up the same way as DEVUELTO
				' and PROPINA.
				Return New SqlParameter("@RECIBIDO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property VALORDOMICILIO As SqlParameter
			Get
				' Decimal, matching the VALORDOMICILIO property. It is separate from the text
				' DOMICILIO parameter.
				Return New SqlParameter("@VALORDOMICILIO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PROPINAEFECTIVO As SqlParameter
			Get
				' Int, unlike the Decimal PROPINA. Only whole numbers can be sent through this
				' parameter.
				Return New SqlParameter("@PROPINAEFECTIVO", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property MESA As SqlParameter
			Get
				' VarChar(6): a table number longer than 6 characters is cut to 6.
				Return New SqlParameter("@MESA", SqlDbType.VarChar, 6)
			End Get
		End Property

	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Constants equal to the table's column names. They are the keys the typed properties use to
	''' read and write the row, and the SourceColumn of every save parameter. Changing one without
	''' the database column breaks both reads and saves.
	''' </summary>
	Public class ColumnNames
		
		''' <summary>
		''' Const values are copied into each place that uses them at compile time. Code in another
		''' assembly that reads these constants keeps the old value until it is rebuilt.
		''' </summary>
		Public Const NUMERO As String = "NUMERO"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const NIT As String = "NIT"
		Public Const VENCIMIENTO As String = "VENCIMIENTO"
		Public Const VENDEDOR As String = "VENDEDOR"
		Public Const TERMINAL As String = "TERMINAL"
		Public Const VALOR As String = "VALOR"
		Public Const DESCUENTO As String = "DESCUENTO"
		Public Const CODIGORETENCION As String = "CODIGORETENCION"
		Public Const RETEFUENTE As String = "RETEFUENTE"
		Public Const ANTICIPOIVA As String = "ANTICIPOIVA"
		Public Const IVA As String = "IVA"
		Public Const BODEGA As String = "BODEGA"
		Public Const ESPERA As String = "ESPERA"
		Public Const IMPRESO As String = "IMPRESO"
		Public Const RETENCIONICA As String = "RETENCIONICA"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_GM As String = "TRASLADO_GM"
		Public Const PEDIDO As String = "PEDIDO"
		Public Const ORDENCOMPRA As String = "ORDENCOMPRA"
		Public Const ICOTERM As String = "ICOTERM"
		Public Const PUERTOEMBARQUE As String = "PUERTOEMBARQUE"
		Public Const PUERTOLLEGADA As String = "PUERTOLLEGADA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const OBSERVACIOND As String = "OBSERVACIOND"
		Public Const OBSERVACIONT As String = "OBSERVACIONT"
		Public Const OBSERVACIONC As String = "OBSERVACIONC"
		Public Const OBSERVACION As String = "OBSERVACION"
		Public Const PESONETO As String = "PESONETO"
		Public Const PESOBRUTO As String = "PESOBRUTO"
		Public Const TOTALBULTOS As String = "TOTALBULTOS"
		Public Const ORIGINARIA As String = "ORIGINARIA"
		Public Const PLAZO As String = "PLAZO"
		Public Const TASACAMBIO As String = "TASACAMBIO"
		Public Const REMISION As String = "REMISION"
		Public Const ANTICIPO As String = "ANTICIPO"
		Public Const CPAGO As String = "CPAGO"
		Public Const DIRECCIONENTREGA As String = "DIRECCIONENTREGA"
		Public Const SERIALES As String = "SERIALES"
		Public Const DOCUMENTO As String = "DOCUMENTO"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const DOMICILIO As String = "DOMICILIO"
		Public Const FORMAPAGO As String = "FORMAPAGO"
		Public Const PROPINA As String = "PROPINA"
		Public Const DEVUELTO As String = "DEVUELTO"
		Public Const RECIBIDO As String = "RECIBIDO"
		Public Const VALORDOMICILIO As String = "VALORDOMICILIO"
		Public Const PROPINAEFECTIVO As String = "PROPINAEFECTIVO"
		''' <summary>
		''' MESA is the 53rd and last column name. ToPropertyName, the Where and Aggregate clauses
		''' and CreateParameters each list all 53.
		''' </summary>
		Public Const MESA As String = "MESA"

		''' <summary>
		''' Maps a column name to its property name. Keys are compared case-sensitively, so "numero"
		''' does not find NUMERO. An unknown name returns Nothing rather than raising an error.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' Filled on the first call and shared by every instance afterwards, since the table is
			' Shared.
			If ht Is Nothing Then
			
		        ' Reading the indexer with a Nothing key raises ArgumentNullException in
		        ' Hashtable. ToPropertyName(Nothing) therefore fails instead of returning Nothing.
		        ht = new Hashtable
				
				' Inside ColumnNames the bare NUMERO is this class's own constant, so the key is
				' the column name and the value the property name. Assigning through ht(key) adds
				' or overwrites, so a repeated key keeps only its last value.
				ht(NUMERO) = _TBLFACTURASTMP.PropertyNames.NUMERO
				ht(MES) = _TBLFACTURASTMP.PropertyNames.MES
				ht(ANULADO) = _TBLFACTURASTMP.PropertyNames.ANULADO
				ht(FECHA) = _TBLFACTURASTMP.PropertyNames.FECHA
				ht(NIT) = _TBLFACTURASTMP.PropertyNames.NIT
				ht(VENCIMIENTO) = _TBLFACTURASTMP.PropertyNames.VENCIMIENTO
				ht(VENDEDOR) = _TBLFACTURASTMP.PropertyNames.VENDEDOR
				ht(TERMINAL) = _TBLFACTURASTMP.PropertyNames.TERMINAL
				ht(VALOR) = _TBLFACTURASTMP.PropertyNames.VALOR
				ht(DESCUENTO) = _TBLFACTURASTMP.PropertyNames.DESCUENTO
				ht(CODIGORETENCION) = _TBLFACTURASTMP.PropertyNames.CODIGORETENCION
				ht(RETEFUENTE) = _TBLFACTURASTMP.PropertyNames.RETEFUENTE
				ht(ANTICIPOIVA) = _TBLFACTURASTMP.PropertyNames.ANTICIPOIVA
				ht(IVA) = _TBLFACTURASTMP.PropertyNames.IVA
				ht(BODEGA) = _TBLFACTURASTMP.PropertyNames.BODEGA
				ht(ESPERA) = _TBLFACTURASTMP.PropertyNames.ESPERA
				ht(IMPRESO) = _TBLFACTURASTMP.PropertyNames.IMPRESO
				ht(RETENCIONICA) = _TBLFACTURASTMP.PropertyNames.RETENCIONICA
				ht(FECHACREACION) = _TBLFACTURASTMP.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _TBLFACTURASTMP.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_GM) = _TBLFACTURASTMP.PropertyNames.TRASLADO_GM
				ht(PEDIDO) = _TBLFACTURASTMP.PropertyNames.PEDIDO
				ht(ORDENCOMPRA) = _TBLFACTURASTMP.PropertyNames.ORDENCOMPRA
				ht(ICOTERM) = _TBLFACTURASTMP.PropertyNames.ICOTERM
				ht(PUERTOEMBARQUE) = _TBLFACTURASTMP.PropertyNames.PUERTOEMBARQUE
				ht(PUERTOLLEGADA) = _TBLFACTURASTMP.PropertyNames.PUERTOLLEGADA
				ht(OBSERVACIONES) = _TBLFACTURASTMP.PropertyNames.OBSERVACIONES
				ht(OBSERVACIOND) = _TBLFACTURASTMP.PropertyNames.OBSERVACIOND
				ht(OBSERVACIONT) = _TBLFACTURASTMP.PropertyNames.OBSERVACIONT
				ht(OBSERVACIONC) = _TBLFACTURASTMP.PropertyNames.OBSERVACIONC
				ht(OBSERVACION) = _TBLFACTURASTMP.PropertyNames.OBSERVACION
				ht(PESONETO) = _TBLFACTURASTMP.PropertyNames.PESONETO
				ht(PESOBRUTO) = _TBLFACTURASTMP.PropertyNames.PESOBRUTO
				ht(TOTALBULTOS) = _TBLFACTURASTMP.PropertyNames.TOTALBULTOS
				ht(ORIGINARIA) = _TBLFACTURASTMP.PropertyNames.ORIGINARIA
				ht(PLAZO) = _TBLFACTURASTMP.PropertyNames.PLAZO
				ht(TASACAMBIO) = _TBLFACTURASTMP.PropertyNames.TASACAMBIO
				ht(REMISION) = _TBLFACTURASTMP.PropertyNames.REMISION
				ht(ANTICIPO) = _TBLFACTURASTMP.PropertyNames.ANTICIPO
				ht(CPAGO) = _TBLFACTURASTMP.PropertyNames.CPAGO
				ht(DIRECCIONENTREGA) = _TBLFACTURASTMP.PropertyNames.DIRECCIONENTREGA
				ht(SERIALES) = _TBLFACTURASTMP.PropertyNames.SERIALES
				ht(DOCUMENTO) = _TBLFACTURASTMP.PropertyNames.DOCUMENTO
				ht(NUM_DOC_ESPERA) = _TBLFACTURASTMP.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _TBLFACTURASTMP.PropertyNames.ZONA
				ht(DOMICILIO) = _TBLFACTURASTMP.PropertyNames.DOMICILIO
				ht(FORMAPAGO) = _TBLFACTURASTMP.PropertyNames.FORMAPAGO
				ht(PROPINA) = _TBLFACTURASTMP.PropertyNames.PROPINA
				ht(DEVUELTO) = _TBLFACTURASTMP.PropertyNames.DEVUELTO
				ht(RECIBIDO) = _TBLFACTURASTMP.PropertyNames.RECIBIDO
				ht(VALORDOMICILIO) = _TBLFACTURASTMP.PropertyNames.VALORDOMICILIO
				ht(PROPINAEFECTIVO) = _TBLFACTURASTMP.PropertyNames.PROPINAEFECTIVO
				' This is the last of 53 entries. A column added to ColumnNames needs a line here,
				' or ToPropertyName returns Nothing for it.
				ht(MESA) = _TBLFACTURASTMP.PropertyNames.MESA

			End If
			
			' A name not in the table yields a missing value, and CStr turns that into Nothing.
			' Callers must handle Nothing.
			Return CStr(ht(columnName))
			
		End Function

		''' <summary>
		''' Separate from the table of the same name in PropertyNames. Each class fills its own on
		''' first use.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
			
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names of the typed properties. They currently match the column names letter for
	''' letter. The two lookup tables keep the mapping explicit, so both must change if either side
	''' is renamed.
	''' </summary>
	Public class PropertyNames
		
		''' <summary>
		''' These values currently equal the ColumnNames values, so ToColumnName(x) returns x for
		''' each of the 53 names. Code that passes a property name where a column name is expected
		''' works only while the two stay equal.
		''' </summary>
		Public Const NUMERO As String = "NUMERO"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const NIT As String = "NIT"
		Public Const VENCIMIENTO As String = "VENCIMIENTO"
		Public Const VENDEDOR As String = "VENDEDOR"
		Public Const TERMINAL As String = "TERMINAL"
		Public Const VALOR As String = "VALOR"
		Public Const DESCUENTO As String = "DESCUENTO"
		Public Const CODIGORETENCION As String = "CODIGORETENCION"
		Public Const RETEFUENTE As String = "RETEFUENTE"
		Public Const ANTICIPOIVA As String = "ANTICIPOIVA"
		Public Const IVA As String = "IVA"
		Public Const BODEGA As String = "BODEGA"
		Public Const ESPERA As String = "ESPERA"
		Public Const IMPRESO As String = "IMPRESO"
		Public Const RETENCIONICA As String = "RETENCIONICA"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_GM As String = "TRASLADO_GM"
		Public Const PEDIDO As String = "PEDIDO"
		Public Const ORDENCOMPRA As String = "ORDENCOMPRA"
		Public Const ICOTERM As String = "ICOTERM"
		Public Const PUERTOEMBARQUE As String = "PUERTOEMBARQUE"
		Public Const PUERTOLLEGADA As String = "PUERTOLLEGADA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const OBSERVACIOND As String = "OBSERVACIOND"
		Public Const OBSERVACIONT As String = "OBSERVACIONT"
		Public Const OBSERVACIONC As String = "OBSERVACIONC"
		Public Const OBSERVACION As String = "OBSERVACION"
		Public Const PESONETO As String = "PESONETO"
		Public Const PESOBRUTO As String = "PESOBRUTO"
		Public Const TOTALBULTOS As String = "TOTALBULTOS"
		Public Const ORIGINARIA As String = "ORIGINARIA"
		Public Const PLAZO As String = "PLAZO"
		Public Const TASACAMBIO As String = "TASACAMBIO"
		Public Const REMISION As String = "REMISION"
		Public Const ANTICIPO As String = "ANTICIPO"
		Public Const CPAGO As String = "CPAGO"
		Public Const DIRECCIONENTREGA As String = "DIRECCIONENTREGA"
		Public Const SERIALES As String = "SERIALES"
		Public Const DOCUMENTO As String = "DOCUMENTO"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const DOMICILIO As String = "DOMICILIO"
		Public Const FORMAPAGO As String = "FORMAPAGO"
		Public Const PROPINA As String = "PROPINA"
		Public Const DEVUELTO As String = "DEVUELTO"
		Public Const RECIBIDO As String = "RECIBIDO"
		Public Const VALORDOMICILIO As String = "VALORDOMICILIO"
		Public Const PROPINAEFECTIVO As String = "PROPINAEFECTIVO"
		''' <summary>
		''' This is the last property name. PropertyNames.ToColumnName below must list it too.
		''' </summary>
		Public Const MESA As String = "MESA"

		''' <summary>
		''' Inverse of ColumnNames.ToPropertyName, with the same case-sensitive keys. An unknown
		''' name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			' Built on first call and then reused by all instances.
			If ht Is Nothing Then
			
		        ' Same rule as ToPropertyName: a Nothing key raises ArgumentNullException from the
		        ' Hashtable indexer instead of returning Nothing.
		        ht = new Hashtable
				
				' Inside PropertyNames the bare NUMERO is PropertyNames.NUMERO. The key is the
				' property name and the value the column name, the reverse of ToPropertyName's
				' table.
				ht(NUMERO) = _TBLFACTURASTMP.ColumnNames.NUMERO
				ht(MES) = _TBLFACTURASTMP.ColumnNames.MES
				ht(ANULADO) = _TBLFACTURASTMP.ColumnNames.ANULADO
				ht(FECHA) = _TBLFACTURASTMP.ColumnNames.FECHA
				ht(NIT) = _TBLFACTURASTMP.ColumnNames.NIT
				ht(VENCIMIENTO) = _TBLFACTURASTMP.ColumnNames.VENCIMIENTO
				ht(VENDEDOR) = _TBLFACTURASTMP.ColumnNames.VENDEDOR
				ht(TERMINAL) = _TBLFACTURASTMP.ColumnNames.TERMINAL
				ht(VALOR) = _TBLFACTURASTMP.ColumnNames.VALOR
				ht(DESCUENTO) = _TBLFACTURASTMP.ColumnNames.DESCUENTO
				ht(CODIGORETENCION) = _TBLFACTURASTMP.ColumnNames.CODIGORETENCION
				ht(RETEFUENTE) = _TBLFACTURASTMP.ColumnNames.RETEFUENTE
				ht(ANTICIPOIVA) = _TBLFACTURASTMP.ColumnNames.ANTICIPOIVA
				ht(IVA) = _TBLFACTURASTMP.ColumnNames.IVA
				ht(BODEGA) = _TBLFACTURASTMP.ColumnNames.BODEGA
				ht(ESPERA) = _TBLFACTURASTMP.ColumnNames.ESPERA
				ht(IMPRESO) = _TBLFACTURASTMP.ColumnNames.IMPRESO
				ht(RETENCIONICA) = _TBLFACTURASTMP.ColumnNames.RETENCIONICA
				ht(FECHACREACION) = _TBLFACTURASTMP.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _TBLFACTURASTMP.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_GM) = _TBLFACTURASTMP.ColumnNames.TRASLADO_GM
				ht(PEDIDO) = _TBLFACTURASTMP.ColumnNames.PEDIDO
				ht(ORDENCOMPRA) = _TBLFACTURASTMP.ColumnNames.ORDENCOMPRA
				ht(ICOTERM) = _TBLFACTURASTMP.ColumnNames.ICOTERM
				ht(PUERTOEMBARQUE) = _TBLFACTURASTMP.ColumnNames.PUERTOEMBARQUE
				ht(PUERTOLLEGADA) = _TBLFACTURASTMP.ColumnNames.PUERTOLLEGADA
				ht(OBSERVACIONES) = _TBLFACTURASTMP.ColumnNames.OBSERVACIONES
				ht(OBSERVACIOND) = _TBLFACTURASTMP.ColumnNames.OBSERVACIOND
				ht(OBSERVACIONT) = _TBLFACTURASTMP.ColumnNames.OBSERVACIONT
				ht(OBSERVACIONC) = _TBLFACTURASTMP.ColumnNames.OBSERVACIONC
				ht(OBSERVACION) = _TBLFACTURASTMP.ColumnNames.OBSERVACION
				ht(PESONETO) = _TBLFACTURASTMP.ColumnNames.PESONETO
				ht(PESOBRUTO) = _TBLFACTURASTMP.ColumnNames.PESOBRUTO
				ht(TOTALBULTOS) = _TBLFACTURASTMP.ColumnNames.TOTALBULTOS
				ht(ORIGINARIA) = _TBLFACTURASTMP.ColumnNames.ORIGINARIA
				ht(PLAZO) = _TBLFACTURASTMP.ColumnNames.PLAZO
				ht(TASACAMBIO) = _TBLFACTURASTMP.ColumnNames.TASACAMBIO
				ht(REMISION) = _TBLFACTURASTMP.ColumnNames.REMISION
				ht(ANTICIPO) = _TBLFACTURASTMP.ColumnNames.ANTICIPO
				ht(CPAGO) = _TBLFACTURASTMP.ColumnNames.CPAGO
				ht(DIRECCIONENTREGA) = _TBLFACTURASTMP.ColumnNames.DIRECCIONENTREGA
				ht(SERIALES) = _TBLFACTURASTMP.ColumnNames.SERIALES
				ht(DOCUMENTO) = _TBLFACTURASTMP.ColumnNames.DOCUMENTO
				ht(NUM_DOC_ESPERA) = _TBLFACTURASTMP.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _TBLFACTURASTMP.ColumnNames.ZONA
				ht(DOMICILIO) = _TBLFACTURASTMP.ColumnNames.DOMICILIO
				ht(FORMAPAGO) = _TBLFACTURASTMP.ColumnNames.FORMAPAGO
				ht(PROPINA) = _TBLFACTURASTMP.ColumnNames.PROPINA
				ht(DEVUELTO) = _TBLFACTURASTMP.ColumnNames.DEVUELTO
				ht(RECIBIDO) = _TBLFACTURASTMP.ColumnNames.RECIBIDO
				ht(VALORDOMICILIO) = _TBLFACTURASTMP.ColumnNames.VALORDOMICILIO
				ht(PROPINAEFECTIVO) = _TBLFACTURASTMP.ColumnNames.PROPINAEFECTIVO
				' This is the last of 53 entries. A property missing here makes ToColumnName
				' return Nothing for it.
				ht(MESA) = _TBLFACTURASTMP.ColumnNames.MESA

			End If
			
			' CStr of a missing entry is Nothing, not an empty string.
			Return CStr(ht(propertyName))
			
		End Function

		''' <summary>
		''' Shared, so every instance and every derived class reads the same table after the first
		''' call fills it.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
			
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties: "s_" followed by the property name. Renaming a typed
	''' property means renaming its s_ property and the constant here as well.
	''' </summary>
	Public class StringPropertyNames
		
		''' <summary>
		''' Each value is the exact name of an s_ property of this class. Code that refers to the
		''' string view by name needs these values, not the ColumnNames ones.
		''' </summary>
		Public Const NUMERO As String = "s_NUMERO"
		Public Const MES As String = "s_MES"
		Public Const ANULADO As String = "s_ANULADO"
		Public Const FECHA As String = "s_FECHA"
		Public Const NIT As String = "s_NIT"
		Public Const VENCIMIENTO As String = "s_VENCIMIENTO"
		Public Const VENDEDOR As String = "s_VENDEDOR"
		Public Const TERMINAL As String = "s_TERMINAL"
		Public Const VALOR As String = "s_VALOR"
		Public Const DESCUENTO As String = "s_DESCUENTO"
		Public Const CODIGORETENCION As String = "s_CODIGORETENCION"
		Public Const RETEFUENTE As String = "s_RETEFUENTE"
		Public Const ANTICIPOIVA As String = "s_ANTICIPOIVA"
		Public Const IVA As String = "s_IVA"
		Public Const BODEGA As String = "s_BODEGA"
		Public Const ESPERA As String = "s_ESPERA"
		Public Const IMPRESO As String = "s_IMPRESO"
		Public Const RETENCIONICA As String = "s_RETENCIONICA"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_GM As String = "s_TRASLADO_GM"
		Public Const PEDIDO As String = "s_PEDIDO"
		Public Const ORDENCOMPRA As String = "s_ORDENCOMPRA"
		Public Const ICOTERM As String = "s_ICOTERM"
		Public Const PUERTOEMBARQUE As String = "s_PUERTOEMBARQUE"
		Public Const PUERTOLLEGADA As String = "s_PUERTOLLEGADA"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const OBSERVACIOND As String = "s_OBSERVACIOND"
		Public Const OBSERVACIONT As String = "s_OBSERVACIONT"
		Public Const OBSERVACIONC As String = "s_OBSERVACIONC"
		Public Const OBSERVACION As String = "s_OBSERVACION"
		Public Const PESONETO As String = "s_PESONETO"
		Public Const PESOBRUTO As String = "s_PESOBRUTO"
		Public Const TOTALBULTOS As String = "s_TOTALBULTOS"
		Public Const ORIGINARIA As String = "s_ORIGINARIA"
		Public Const PLAZO As String = "s_PLAZO"
		Public Const TASACAMBIO As String = "s_TASACAMBIO"
		Public Const REMISION As String = "s_REMISION"
		Public Const ANTICIPO As String = "s_ANTICIPO"
		Public Const CPAGO As String = "s_CPAGO"
		Public Const DIRECCIONENTREGA As String = "s_DIRECCIONENTREGA"
		Public Const SERIALES As String = "s_SERIALES"
		Public Const DOCUMENTO As String = "s_DOCUMENTO"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"
		Public Const DOMICILIO As String = "s_DOMICILIO"
		Public Const FORMAPAGO As String = "s_FORMAPAGO"
		Public Const PROPINA As String = "s_PROPINA"
		Public Const DEVUELTO As String = "s_DEVUELTO"
		Public Const RECIBIDO As String = "s_RECIBIDO"
		Public Const VALORDOMICILIO As String = "s_VALORDOMICILIO"
		Public Const PROPINAEFECTIVO As String = "s_PROPINAEFECTIVO"
		''' <summary>
		''' This is the last string property name. It matches the s_MESA property at the end of the
		''' String Properties region.
		''' </summary>
		Public Const MESA As String = "s_MESA"

	End Class
	#End Region		

	#Region "Properties" 
		''' <summary>
		''' Typed accessor keyed by the column name. It is Overridable, and s_NUMERO writes through
		''' it, so an override here also runs for string-based writes.
		''' </summary>
		Public Overridable Property NUMERO As String
			Get
				' Keyed by ColumnNames.NUMERO, not by the property name. Renaming this property
				' does not change which column it reads.
				Return MyBase.GetString(ColumnNames.NUMERO)
			End Get
			Set(ByVal Value As String)
				' Nothing here checks length. The 12-character limit comes from the Char(12)
				' parameter used on save and in LoadByPrimaryKey.
				MyBase.SetString(ColumnNames.NUMERO, Value)
			End Set
		End Property

		Public Overridable Property MES As String
			Get
				' MES is held as text. Its width limit of 6 is applied by its VarChar(6)
				' parameter, not by this property.
				Return MyBase.GetString(ColumnNames.MES)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.MES, Value)
			End Set
		End Property

		''' <summary>
		''' Integer view of ANULADO. Use s_ANULADO or IsColumnNull to tell a database null from a
		''' stored value.
		''' </summary>
		Public Overridable Property ANULADO As Integer
			Get
				' Returns an Integer. s_ANULADO is the view that reports a null column as "" and
				' can write null.
				Return MyBase.GetInteger(ColumnNames.ANULADO)
			End Get
			Set(ByVal Value As Integer)
				' In this file a value set here always writes a number. Only the empty-string
				' branch of s_ANULADO writes null.
				MyBase.SetInteger(ColumnNames.ANULADO, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime view of FECHA. When saved, it is subject to the SQL Server datetime range and
		''' rounding noted on Parameters.FECHA.
		''' </summary>
		Public Overridable Property FECHA As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHA)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHA, Value)
			End Set
		End Property

		Public Overridable Property NIT As String
			Get
				' Reads NIT by its column constant. The typed and string views share this one
				' column.
				Return MyBase.GetString(ColumnNames.NIT)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NIT, Value)
			End Set
		End Property

		Public Overridable Property VENCIMIENTO As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.VENCIMIENTO)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.VENCIMIENTO, Value)
			End Set
		End Property

		Public Overridable Property VENDEDOR As String
			Get
				' The setter applies no length check. A VENDEDOR longer than four characters is
				' shortened only when the VarChar(4) parameter sends it.
				Return MyBase.GetString(ColumnNames.VENDEDOR)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.VENDEDOR, Value)
			End Set
		End Property

		Public Overridable Property TERMINAL As String
			Get
				Return MyBase.GetString(ColumnNames.TERMINAL)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.TERMINAL, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal view of VALOR. s_VALOR writes through this property, so an override sees both
		''' kinds of writes.
		''' </summary>
		Public Overridable Property VALOR As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VALOR)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.VALOR, Value)
			End Set
		End Property

		Public Overridable Property DESCUENTO As Decimal
			Get
				' Decimal, like VALOR. s_DESCUENTO writes through this setter for every non-empty
				' string.
				Return MyBase.GetDecimal(ColumnNames.DESCUENTO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.DESCUENTO, Value)
			End Set
		End Property

		Public Overridable Property CODIGORETENCION As String
			Get
				Return MyBase.GetString(ColumnNames.CODIGORETENCION)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CODIGORETENCION, Value)
			End Set
		End Property

		Public Overridable Property RETEFUENTE As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.RETEFUENTE)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.RETEFUENTE, Value)
			End Set
		End Property

		Public Overridable Property ANTICIPOIVA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.ANTICIPOIVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.ANTICIPOIVA, Value)
			End Set
		End Property

		Public Overridable Property IVA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.IVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.IVA, Value)
			End Set
		End Property

		Public Overridable Property BODEGA As String
			Get
				Return MyBase.GetString(ColumnNames.BODEGA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.BODEGA, Value)
			End Set
		End Property

		Public Overridable Property ESPERA As Integer
			Get
				' ESPERA is Integer, while the related-looking NUM_DOC_ESPERA is a String. They
				' are separate columns.
				Return MyBase.GetInteger(ColumnNames.ESPERA)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ESPERA, Value)
			End Set
		End Property

		Public Overridable Property IMPRESO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.IMPRESO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.IMPRESO, Value)
			End Set
		End Property

		Public Overridable Property RETENCIONICA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.RETENCIONICA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.RETENCIONICA, Value)
			End Set
		End Property

		Public Overridable Property FECHACREACION As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property

		Public Overridable Property CLAVEUSUARIO As String
			Get
				Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
			End Set
		End Property

		Public Overridable Property TRASLADO_GM As Integer
			Get
				' Integer view of TRASLADO_GM. s_TRASLADO_GM writes through this setter for
				' non-empty text.
				Return MyBase.GetInteger(ColumnNames.TRASLADO_GM)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.TRASLADO_GM, Value)
			End Set
		End Property

		Public Overridable Property PEDIDO As String
			Get
				' Kept as a String and sent as VarChar(12). Unlike NUMERO, it is not fixed-width.
				Return MyBase.GetString(ColumnNames.PEDIDO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.PEDIDO, Value)
			End Set
		End Property

		Public Overridable Property ORDENCOMPRA As String
			Get
				Return MyBase.GetString(ColumnNames.ORDENCOMPRA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.ORDENCOMPRA, Value)
			End Set
		End Property

		Public Overridable Property ICOTERM As String
			Get
				Return MyBase.GetString(ColumnNames.ICOTERM)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.ICOTERM, Value)
			End Set
		End Property

		Public Overridable Property PUERTOEMBARQUE As String
			Get
				Return MyBase.GetString(ColumnNames.PUERTOEMBARQUE)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.PUERTOEMBARQUE, Value)
			End Set
		End Property

		Public Overridable Property PUERTOLLEGADA As String
			Get
				Return MyBase.GetString(ColumnNames.PUERTOLLEGADA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.PUERTOLLEGADA, Value)
			End Set
		End Property

		Public Overridable Property OBSERVACIONES As String
			Get
				Return MyBase.GetString(ColumnNames.OBSERVACIONES)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
			End Set
		End Property

		Public Overridable Property OBSERVACIOND As String
			Get
				Return MyBase.GetString(ColumnNames.OBSERVACIOND)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.OBSERVACIOND, Value)
			End Set
		End Property

		Public Overridable Property OBSERVACIONT As String
			Get
				Return MyBase.GetString(ColumnNames.OBSERVACIONT)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.OBSERVACIONT, Value)
			End Set
		End Property

		Public Overridable Property OBSERVACIONC As String
			Get
				Return MyBase.GetString(ColumnNames.OBSERVACIONC)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.OBSERVACIONC, Value)
			End Set
		End Property

		Public Overridable Property OBSERVACION As String
			Get
				Return MyBase.GetString(ColumnNames.OBSERVACION)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.OBSERVACION, Value)
			End Set
		End Property

		Public Overridable Property PESONETO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.PESONETO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.PESONETO, Value)
			End Set
		End Property

		Public Overridable Property PESOBRUTO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.PESOBRUTO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.PESOBRUTO, Value)
			End Set
		End Property

		Public Overridable Property TOTALBULTOS As Decimal
			Get
				' Decimal, so a value such as 2.5 can be held and then sent through the Decimal
				' TOTALBULTOS parameter.
				Return MyBase.GetDecimal(ColumnNames.TOTALBULTOS)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.TOTALBULTOS, Value)
			End Set
		End Property

		Public Overridable Property ORIGINARIA As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.ORIGINARIA)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ORIGINARIA, Value)
			End Set
		End Property

		Public Overridable Property PLAZO As Decimal
			Get
				' PLAZO is Decimal here, matching its parameter, so fractional values are
				' representable.
				Return MyBase.GetDecimal(ColumnNames.PLAZO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.PLAZO, Value)
			End Set
		End Property

		Public Overridable Property TASACAMBIO As Decimal
			Get
				' Decimal view of TASACAMBIO. How many decimal places survive a save depends on
				' the parameter and procedure, not on this property.
				Return MyBase.GetDecimal(ColumnNames.TASACAMBIO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.TASACAMBIO, Value)
			End Set
		End Property

		Public Overridable Property REMISION As String
			Get
				Return MyBase.GetString(ColumnNames.REMISION)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.REMISION, Value)
			End Set
		End Property

		Public Overridable Property ANTICIPO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.ANTICIPO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.ANTICIPO, Value)
			End Set
		End Property

		Public Overridable Property CPAGO As Integer
			Get
				' Integer view of CPAGO, matching the Int parameter.
				Return MyBase.GetInteger(ColumnNames.CPAGO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.CPAGO, Value)
			End Set
		End Property

		Public Overridable Property DIRECCIONENTREGA As String
			Get
				Return MyBase.GetString(ColumnNames.DIRECCIONENTREGA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DIRECCIONENTREGA, Value)
			End Set
		End Property

		Public Overridable Property SERIALES As Integer
			Get
				' Integer view of SERIALES, matching its Int parameter.
				Return MyBase.GetInteger(ColumnNames.SERIALES)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.SERIALES, Value)
			End Set
		End Property

		Public Overridable Property DOCUMENTO As String
			Get
				Return MyBase.GetString(ColumnNames.DOCUMENTO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DOCUMENTO, Value)
			End Set
		End Property

		Public Overridable Property NUM_DOC_ESPERA As String
			Get
				Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
			End Set
		End Property

		Public Overridable Property ZONA As String
			Get
				Return MyBase.GetString(ColumnNames.ZONA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.ZONA, Value)
			End Set
		End Property

		Public Overridable Property DOMICILIO As String
			Get
				Return MyBase.GetString(ColumnNames.DOMICILIO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DOMICILIO, Value)
			End Set
		End Property

		Public Overridable Property FORMAPAGO As String
			Get
				Return MyBase.GetString(ColumnNames.FORMAPAGO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.FORMAPAGO, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal tip amount. The related PROPINAEFECTIVO property is Integer.
		''' </summary>
		Public Overridable Property PROPINA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.PROPINA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.PROPINA, Value)
			End Set
		End Property

		Public Overridable Property DEVUELTO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.DEVUELTO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.DEVUELTO, Value)
			End Set
		End Property

		Public Overridable Property RECIBIDO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.RECIBIDO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.RECIBIDO, Value)
			End Set
		End Property

		Public Overridable Property VALORDOMICILIO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VALORDOMICILIO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.VALORDOMICILIO, Value)
			End Set
		End Property

		Public Overridable Property PROPINAEFECTIVO As Integer
			Get
				' Integer only. If a Decimal is assigned with Option Strict Off, VB converts it
				' with banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
				Return MyBase.GetInteger(ColumnNames.PROPINAEFECTIVO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.PROPINAEFECTIVO, Value)
			End Set
		End Property

		''' <summary>
		''' MESA is kept as a string, not a number, and is sent as VarChar(6).
		''' </summary>
		Public Overridable Property MESA As String
			Get
				Return MyBase.GetString(ColumnNames.MESA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.MESA, Value)
			End Set
		End Property

	#End Region  

	#Region "String Properties" 

		''' <summary>
		''' String view of NUMERO. It returns an empty string when the column is null, so an empty
		''' result cannot be told apart from a null column.
		''' </summary>
		Public Overridable Property s_NUMERO As String
			Get
				' The null test comes first, so GetStringAsString is reached only when NUMERO
				' holds a value. A null key reads as "".
				If MyBase.IsColumnNull(ColumnNames.NUMERO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NUMERO)
				End If
			End Get
			Set(ByVal Value As String)
				' In VB, comparing a string with = treats Nothing as equal to an empty string.
				' Both "" and Nothing set the column to null, so this property can never store an
				' empty string.
				If String.Empty = Value Then
					' This branch sets the column to null without calling the typed NUMERO
					' property. An override of NUMERO does not see a clear made through s_NUMERO.
					MyBase.SetColumnNull(ColumnNames.NUMERO)
				Else
					' The converted value is written again through the typed NUMERO property, so
					' any override of NUMERO also runs for string writes.
					Me.NUMERO = MyBase.SetStringAsString(ColumnNames.NUMERO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String view of MES. Null reads as "", and "" or Nothing writes null.
		''' </summary>
		Public Overridable Property s_MES As String
			Get
				If MyBase.IsColumnNull(ColumnNames.MES) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.MES)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.MES)
				Else
					' The value stored is whatever SetStringAsString returns, not the raw text,
					' and it reaches the row through Me.MES.
					Me.MES = MyBase.SetStringAsString(ColumnNames.MES, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String view of the Integer ANULADO. Null reads as "", and "" or Nothing stores null
		''' instead of zero.
		''' </summary>
		Public Overridable Property s_ANULADO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.ANULADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
				End If
			End Get
			Set(ByVal Value As String)
				' "" and "0" take different paths. The first sets ANULADO to null directly; the
				' second is converted by SetIntegerAsString and written through ANULADO.
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.ANULADO)
				Else
					' Non-empty text goes through SetIntegerAsString, and the result is stored
					' through the Integer ANULADO property.
					Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String view of FECHA. Null reads as "", and "" or Nothing writes null.
		''' </summary>
		Public Overridable Property s_FECHA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.FECHA) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHA)
				End If
			End Get
			Set(ByVal Value As String)
				' A single space is not equal to String.Empty. So " " skips the null branch and
				' goes to SetDateTimeAsString instead.
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.FECHA)
				Else
					' Non-empty text goes through SetDateTimeAsString, and the result is stored
					' through FECHA, so its override, if any, runs too.
					Me.FECHA = MyBase.SetDateTimeAsString(ColumnNames.FECHA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NIT As String
			Get
				If MyBase.IsColumnNull(ColumnNames.NIT) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NIT)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.NIT)
				Else
					' The typed NIT setter runs here, so a derived override of NIT also sees
					' string-based writes.
					Me.NIT = MyBase.SetStringAsString(ColumnNames.NIT, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VENCIMIENTO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.VENCIMIENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.VENCIMIENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.VENCIMIENTO)
				Else
					' Only non-empty text reaches SetDateTimeAsString. An empty or Nothing value
					' nulls VENCIMIENTO without any conversion.
					Me.VENCIMIENTO = MyBase.SetDateTimeAsString(ColumnNames.VENCIMIENTO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VENDEDOR As String
			Get
				If MyBase.IsColumnNull(ColumnNames.VENDEDOR) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.VENDEDOR)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.VENDEDOR)
				Else
					Me.VENDEDOR = MyBase.SetStringAsString(ColumnNames.VENDEDOR, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TERMINAL As String
			Get
				If MyBase.IsColumnNull(ColumnNames.TERMINAL) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.TERMINAL)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.TERMINAL)
				Else
					Me.TERMINAL = MyBase.SetStringAsString(ColumnNames.TERMINAL, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String view of the Decimal VALOR. "" or Nothing stores null, not zero, so null and 0
		''' stay distinct.
		''' </summary>
		Public Overridable Property s_VALOR As String
			Get
				If MyBase.IsColumnNull(ColumnNames.VALOR) Then
					' A null VALOR reads as "" here. The typed VALOR getter is not used on this
					' path, so its result for a null column plays no part.
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.VALOR)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.VALOR)
				Else
					' Non-empty text goes through SetDecimalAsString, and the result is stored
					' through the typed VALOR property.
					Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DESCUENTO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.DESCUENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.DESCUENTO)
				Else
					' The converted value is written through DESCUENTO, so a derived override of
					' that property applies to string writes too.
					Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CODIGORETENCION As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CODIGORETENCION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CODIGORETENCION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CODIGORETENCION)
				Else
					Me.CODIGORETENCION = MyBase.SetStringAsString(ColumnNames.CODIGORETENCION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_RETEFUENTE As String
			Get
				If MyBase.IsColumnNull(ColumnNames.RETEFUENTE) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.RETEFUENTE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.RETEFUENTE)
				Else
					Me.RETEFUENTE = MyBase.SetDecimalAsString(ColumnNames.RETEFUENTE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ANTICIPOIVA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.ANTICIPOIVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.ANTICIPOIVA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.ANTICIPOIVA)
				Else
					Me.ANTICIPOIVA = MyBase.SetDecimalAsString(ColumnNames.ANTICIPOIVA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_IVA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.IVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.IVA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.IVA)
				Else
					Me.IVA = MyBase.SetDecimalAsString(ColumnNames.IVA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_BODEGA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.BODEGA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.BODEGA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.BODEGA)
				Else
					Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ESPERA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.ESPERA) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ESPERA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.ESPERA)
				Else
					Me.ESPERA = MyBase.SetIntegerAsString(ColumnNames.ESPERA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_IMPRESO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.IMPRESO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.IMPRESO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					' Clearing IMPRESO through this property bypasses the IMPRESO setter. An
					' override of IMPRESO sees only non-empty writes.
					MyBase.SetColumnNull(ColumnNames.IMPRESO)
				Else
					Me.IMPRESO = MyBase.SetIntegerAsString(ColumnNames.IMPRESO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_RETENCIONICA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.RETENCIONICA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.RETENCIONICA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.RETENCIONICA)
				Else
					Me.RETENCIONICA = MyBase.SetDecimalAsString(ColumnNames.RETENCIONICA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_FECHACREACION As String
			Get
				If MyBase.IsColumnNull(ColumnNames.FECHACREACION) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.FECHACREACION)
				Else
					Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CLAVEUSUARIO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CLAVEUSUARIO)
				Else
					' Non-empty text goes through SetStringAsString and then Me.CLAVEUSUARIO. No
					' length check happens here; the 8-character limit comes from the VarChar(8)
					' parameter.
					Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TRASLADO_GM As String
			Get
				If MyBase.IsColumnNull(ColumnNames.TRASLADO_GM) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_GM)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.TRASLADO_GM)
				Else
					Me.TRASLADO_GM = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_GM, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_PEDIDO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.PEDIDO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.PEDIDO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PEDIDO)
				Else
					' Only the empty string and Nothing map to null. Any other text, even one
					' space, is stored through PEDIDO.
					Me.PEDIDO = MyBase.SetStringAsString(ColumnNames.PEDIDO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ORDENCOMPRA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.ORDENCOMPRA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.ORDENCOMPRA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.ORDENCOMPRA)
				Else
					Me.ORDENCOMPRA = MyBase.SetStringAsString(ColumnNames.ORDENCOMPRA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ICOTERM As String
			Get
				If MyBase.IsColumnNull(ColumnNames.ICOTERM) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.ICOTERM)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.ICOTERM)
				Else
					Me.ICOTERM = MyBase.SetStringAsString(ColumnNames.ICOTERM, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_PUERTOEMBARQUE As String
			Get
				If MyBase.IsColumnNull(ColumnNames.PUERTOEMBARQUE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.PUERTOEMBARQUE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PUERTOEMBARQUE)
				Else
					Me.PUERTOEMBARQUE = MyBase.SetStringAsString(ColumnNames.PUERTOEMBARQUE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_PUERTOLLEGADA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.PUERTOLLEGADA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.PUERTOLLEGADA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PUERTOLLEGADA)
				Else
					Me.PUERTOLLEGADA = MyBase.SetStringAsString(ColumnNames.PUERTOLLEGADA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_OBSERVACIONES As String
			Get
				If MyBase.IsColumnNull(ColumnNames.OBSERVACIONES) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.OBSERVACIONES)
				Else
					' Because "" means null here, an observation text cleared to empty is saved as
					' null, not as an empty string.
					Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_OBSERVACIOND As String
			Get
				If MyBase.IsColumnNull(ColumnNames.OBSERVACIOND) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.OBSERVACIOND)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.OBSERVACIOND)
				Else
					Me.OBSERVACIOND = MyBase.SetStringAsString(ColumnNames.OBSERVACIOND, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_OBSERVACIONT As String
			Get
				If MyBase.IsColumnNull(ColumnNames.OBSERVACIONT) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONT)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.OBSERVACIONT)
				Else
					Me.OBSERVACIONT = MyBase.SetStringAsString(ColumnNames.OBSERVACIONT, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_OBSERVACIONC As String
			Get
				If MyBase.IsColumnNull(ColumnNames.OBSERVACIONC) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONC)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.OBSERVACIONC)
				Else
					Me.OBSERVACIONC = MyBase.SetStringAsString(ColumnNames.OBSERVACIONC, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_OBSERVACION As String
			Get
				If MyBase.IsColumnNull(ColumnNames.OBSERVACION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.OBSERVACION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.OBSERVACION)
				Else
					Me.OBSERVACION = MyBase.SetStringAsString(ColumnNames.OBSERVACION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_PESONETO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.PESONETO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.PESONETO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PESONETO)
				Else
					' A null PESONETO reads back as "" from this property, while a stored value
					' comes from GetDecimalAsString.
					Me.PESONETO = MyBase.SetDecimalAsString(ColumnNames.PESONETO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_PESOBRUTO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.PESOBRUTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.PESOBRUTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PESOBRUTO)
				Else
					Me.PESOBRUTO = MyBase.SetDecimalAsString(ColumnNames.PESOBRUTO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TOTALBULTOS As String
			Get
				If MyBase.IsColumnNull(ColumnNames.TOTALBULTOS) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.TOTALBULTOS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.TOTALBULTOS)
				Else
					' The converted TOTALBULTOS value goes through the Decimal setter, so
					' fractional counts are not cut here.
					Me.TOTALBULTOS = MyBase.SetDecimalAsString(ColumnNames.TOTALBULTOS, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ORIGINARIA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.ORIGINARIA) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ORIGINARIA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.ORIGINARIA)
				Else
					Me.ORIGINARIA = MyBase.SetIntegerAsString(ColumnNames.ORIGINARIA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_PLAZO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.PLAZO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.PLAZO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PLAZO)
				Else
					Me.PLAZO = MyBase.SetDecimalAsString(ColumnNames.PLAZO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TASACAMBIO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.TASACAMBIO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.TASACAMBIO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.TASACAMBIO)
				Else
					' Non-empty text is converted by SetDecimalAsString before TASACAMBIO stores
					' it. The text itself is never written to the row.
					Me.TASACAMBIO = MyBase.SetDecimalAsString(ColumnNames.TASACAMBIO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_REMISION As String
			Get
				If MyBase.IsColumnNull(ColumnNames.REMISION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.REMISION)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.REMISION)
				Else
					Me.REMISION = MyBase.SetStringAsString(ColumnNames.REMISION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ANTICIPO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.ANTICIPO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.ANTICIPO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.ANTICIPO)
				Else
					Me.ANTICIPO = MyBase.SetDecimalAsString(ColumnNames.ANTICIPO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CPAGO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.CPAGO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.CPAGO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.CPAGO)
				Else
					' "" nulls CPAGO. Any other text is converted as an integer and written
					' through CPAGO.
					Me.CPAGO = MyBase.SetIntegerAsString(ColumnNames.CPAGO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DIRECCIONENTREGA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.DIRECCIONENTREGA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DIRECCIONENTREGA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.DIRECCIONENTREGA)
				Else
					Me.DIRECCIONENTREGA = MyBase.SetStringAsString(ColumnNames.DIRECCIONENTREGA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_SERIALES As String
			Get
				If MyBase.IsColumnNull(ColumnNames.SERIALES) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.SERIALES)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.SERIALES)
				Else
					' The SERIALES setter receives the converted value. An override of SERIALES
					' runs for every non-empty string write.
					Me.SERIALES = MyBase.SetIntegerAsString(ColumnNames.SERIALES, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DOCUMENTO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.DOCUMENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DOCUMENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.DOCUMENTO)
				Else
					Me.DOCUMENTO = MyBase.SetStringAsString(ColumnNames.DOCUMENTO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NUM_DOC_ESPERA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.NUM_DOC_ESPERA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NUM_DOC_ESPERA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
				Else
					' NUM_DOC_ESPERA is text, so the conversion here is string to string, unlike
					' the Integer s_ESPERA.
					Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ZONA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.ZONA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.ZONA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.ZONA)
				Else
					Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DOMICILIO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.DOMICILIO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DOMICILIO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.DOMICILIO)
				Else
					Me.DOMICILIO = MyBase.SetStringAsString(ColumnNames.DOMICILIO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_FORMAPAGO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.FORMAPAGO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.FORMAPAGO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.FORMAPAGO)
				Else
					Me.FORMAPAGO = MyBase.SetStringAsString(ColumnNames.FORMAPAGO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String view of PROPINA. An empty string stores null, not a zero tip.
		''' </summary>
		Public Overridable Property s_PROPINA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.PROPINA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.PROPINA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PROPINA)
				Else
					Me.PROPINA = MyBase.SetDecimalAsString(ColumnNames.PROPINA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DEVUELTO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.DEVUELTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DEVUELTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.DEVUELTO)
				Else
					' A null DEVUELTO reads as "". Writing "" sets null instead of storing zero.
					Me.DEVUELTO = MyBase.SetDecimalAsString(ColumnNames.DEVUELTO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_RECIBIDO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.RECIBIDO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.RECIBIDO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.RECIBIDO)
				Else
					Me.RECIBIDO = MyBase.SetDecimalAsString(ColumnNames.RECIBIDO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VALORDOMICILIO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.VALORDOMICILIO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.VALORDOMICILIO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.VALORDOMICILIO)
				Else
					Me.VALORDOMICILIO = MyBase.SetDecimalAsString(ColumnNames.VALORDOMICILIO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String view of the Integer PROPINAEFECTIVO. "" or Nothing stores null.
		''' </summary>
		Public Overridable Property s_PROPINAEFECTIVO As String
			Get
				If MyBase.IsColumnNull(ColumnNames.PROPINAEFECTIVO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.PROPINAEFECTIVO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.PROPINAEFECTIVO)
				Else
					' Empty text nulls PROPINAEFECTIVO. Other text is converted as an integer,
					' unlike s_PROPINA, which converts as Decimal.
					Me.PROPINAEFECTIVO = MyBase.SetIntegerAsString(ColumnNames.PROPINAEFECTIVO, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' String view of MESA. An empty string stores null, not an empty table number.
		''' </summary>
		Public Overridable Property s_MESA As String
			Get
				If MyBase.IsColumnNull(ColumnNames.MESA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.MESA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					MyBase.SetColumnNull(ColumnNames.MESA)
				Else
					' Non-empty text goes through SetStringAsString and then the MESA setter. The
					' 6-character limit is applied only by the parameter at save time.
					Me.MESA = MyBase.SetStringAsString(ColumnNames.MESA, Value)
				End If
			End Set
		End Property

	#End Region  

	''' <summary>
	''' Insert and update use the same full set of 53 parameters from CreateParameters, so the
	''' insert procedure must accept every one of them by name.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand

		' A new SqlCommand is built for each call, with no connection or transaction set here.
		Dim cmd As SqlCommand = New SqlCommand
		' StoredProcedure makes each parameter bind to the procedure parameter with the same @
		' name.
		cmd.CommandType = CommandType.StoredProcedure
		' Same bracket rule as the load calls: the prefix and the procedure name form one quoted
		' identifier.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASTMPInsert]"

		' Shared with GetUpdateCommand. A column added to CreateParameters reaches both
		' procedures, and each of them has to declare it.
		CreateParameters(cmd)

		' Returned without being executed.
		Return cmd

	End Function

	''' <summary>
	''' Uses the same parameters as insert. The row is matched inside the procedure, and this
	''' command supplies NUMERO only from the row's current value.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' This differs from the insert command only in the procedure name. Both carry the same 53
		' parameters.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASTMPUpdate]"

		CreateParameters(cmd)

		Return cmd

	End Function

	''' <summary>
	''' Sends only NUMERO. The delete procedure must need nothing more than the key.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' Unlike insert and update, delete builds its single parameter here instead of calling
		' CreateParameters.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASTMPDelete]"

		Dim p As SqlParameter
		' Taken from a fresh Parameters.NUMERO, so this command owns its own parameter object.
		p = cmd.Parameters.Add(Parameters.NUMERO)
		' SourceColumn ties this parameter to the NUMERO of the row being deleted. No other column
		' is sent, so the procedure has only the key to go on.
		p.SourceColumn = ColumnNames.NUMERO
		p.SourceVersion = DataRowVersion.Current

		Return cmd

	End Function

	''' <summary>
	''' Adds one parameter per column to the command. SourceColumn must equal the column name so
	''' each parameter is filled from that column of the row being saved. DataRowVersion.Current
	''' sends the edited values rather than the values first loaded. Stored-procedure parameters
	''' bind by name, so the name of each parameter matters more than its position.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)

		' One variable serves all 53 parameters. Each Add returns the parameter it just added, so
		' the two lines after each Add configure that column only.
		Dim p As SqlParameter
		' NUMERO is sent from its current value, like every other column here.
		p = cmd.Parameters.Add(Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		p.SourceVersion = DataRowVersion.Current

		' MES is the second of 53 parameters. Each parameter follows the same three steps: add a
		' fresh parameter, point it at its column, and take the Current value.
		p = cmd.Parameters.Add(Parameters.MES)
		p.SourceColumn = ColumnNames.MES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANULADO)
		p.SourceColumn = ColumnNames.ANULADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHA)
		p.SourceColumn = ColumnNames.FECHA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NIT)
		p.SourceColumn = ColumnNames.NIT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VENCIMIENTO)
		p.SourceColumn = ColumnNames.VENCIMIENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VENDEDOR)
		p.SourceColumn = ColumnNames.VENDEDOR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TERMINAL)
		p.SourceColumn = ColumnNames.TERMINAL
		p.SourceVersion = DataRowVersion.Current

		' The 16 Decimal columns, of which VALOR is the first here, are all sent without any
		' precision or scale set by this file.
		p = cmd.Parameters.Add(Parameters.VALOR)
		p.SourceColumn = ColumnNames.VALOR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DESCUENTO)
		p.SourceColumn = ColumnNames.DESCUENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CODIGORETENCION)
		p.SourceColumn = ColumnNames.CODIGORETENCION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RETEFUENTE)
		p.SourceColumn = ColumnNames.RETEFUENTE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANTICIPOIVA)
		p.SourceColumn = ColumnNames.ANTICIPOIVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.IVA)
		p.SourceColumn = ColumnNames.IVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ESPERA)
		p.SourceColumn = ColumnNames.ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.IMPRESO)
		p.SourceColumn = ColumnNames.IMPRESO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RETENCIONICA)
		p.SourceColumn = ColumnNames.RETENCIONICA
		p.SourceVersion = DataRowVersion.Current

		' FECHACREACION is sent on update as well as on insert, so the procedure receives the
		' row's current value every time.
		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TRASLADO_GM)
		p.SourceColumn = ColumnNames.TRASLADO_GM
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PEDIDO)
		p.SourceColumn = ColumnNames.PEDIDO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ORDENCOMPRA)
		p.SourceColumn = ColumnNames.ORDENCOMPRA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ICOTERM)
		p.SourceColumn = ColumnNames.ICOTERM
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PUERTOEMBARQUE)
		p.SourceColumn = ColumnNames.PUERTOEMBARQUE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PUERTOLLEGADA)
		p.SourceColumn = ColumnNames.PUERTOLLEGADA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIOND)
		p.SourceColumn = ColumnNames.OBSERVACIOND
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONT)
		p.SourceColumn = ColumnNames.OBSERVACIONT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONC)
		p.SourceColumn = ColumnNames.OBSERVACIONC
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACION)
		p.SourceColumn = ColumnNames.OBSERVACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PESONETO)
		p.SourceColumn = ColumnNames.PESONETO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PESOBRUTO)
		p.SourceColumn = ColumnNames.PESOBRUTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TOTALBULTOS)
		p.SourceColumn = ColumnNames.TOTALBULTOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ORIGINARIA)
		p.SourceColumn = ColumnNames.ORIGINARIA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PLAZO)
		p.SourceColumn = ColumnNames.PLAZO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TASACAMBIO)
		p.SourceColumn = ColumnNames.TASACAMBIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.REMISION)
		p.SourceColumn = ColumnNames.REMISION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANTICIPO)
		p.SourceColumn = ColumnNames.ANTICIPO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CPAGO)
		p.SourceColumn = ColumnNames.CPAGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DIRECCIONENTREGA)
		p.SourceColumn = ColumnNames.DIRECCIONENTREGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SERIALES)
		p.SourceColumn = ColumnNames.SERIALES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DOCUMENTO)
		p.SourceColumn = ColumnNames.DOCUMENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DOMICILIO)
		p.SourceColumn = ColumnNames.DOMICILIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FORMAPAGO)
		p.SourceColumn = ColumnNames.FORMAPAGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PROPINA)
		p.SourceColumn = ColumnNames.PROPINA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DEVUELTO)
		p.SourceColumn = ColumnNames.DEVUELTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RECIBIDO)
		p.SourceColumn = ColumnNames.RECIBIDO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VALORDOMICILIO)
		p.SourceColumn = ColumnNames.VALORDOMICILIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PROPINAEFECTIVO)
		p.SourceColumn = ColumnNames.PROPINAEFECTIVO
		p.SourceVersion = DataRowVersion.Current

		' Last of the 53 columns. A new column needs its own entry here or it is never written by
		' insert or update.
		p = cmd.Parameters.Add(Parameters.MESA)
		' SourceColumn uses the MESA constant, so the name here stays identical to the one the
		' typed MESA property reads.
		p.SourceColumn = ColumnNames.MESA
		' Current sends MESA's edited value, the same as for every other column in this method.
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
End Class
