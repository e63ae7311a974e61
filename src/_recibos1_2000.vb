#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Base class for the recibos1_2000 table. It is MustInherit, so callers use a concrete subclass.
''' Reads, inserts, updates and deletes all go through the stored procedures named below.
''' </summary>
Public MustInherit Class _recibos1_2000
    Inherits SqlClientEntity

    ''' <summary>
    ''' QuerySource and MappingName both name the same table, so queries and mapping use one name.
    ''' </summary>
    Public Sub New()
        ' Both names are set in the constructor, so they are already in place when a subclass
        ' instance first builds a query, loads data or saves.
        Me.QuerySource = "recibos1_2000"
        Me.MappingName = "recibos1_2000"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions for the owning entity's query, one property per column.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Every property read here builds a new WhereParameter and adds it to the entity's query,
        ''' so each read adds one more condition. Reading TearOff.Fecha twice gives two conditions
        ''' on fecha, for example one for each end of a range, since the operand can be changed
        ''' after Equal.
        ''' </summary>
        Public class TearOffWhereParameter

            ''' <summary>
            ''' The tear-off is nested inside WhereClause, so it can read the clause's private
            ''' _entity field. The clause is the only state it keeps, and it is fixed here.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me.clause = clause
            End Sub
		
	
            Public ReadOnly Property Numero() As WhereParameter
                Get
                    ' Every read builds a fresh WhereParameter on column "numero". It is paired
                    ' with a new @Numero parameter from Parameters and starts with Equal as its
                    ' operand.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
                    ' The condition joins the entity's query here, before the caller has set a
                    ' value. The caller then fills in the value and operand on the object the
                    ' query already holds.
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Mes() As WhereParameter
                Get
                    ' Same pattern on column "mes". Its value travels in a Char(6) parameter from
                    ' Parameters.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Anulado() As WhereParameter
                Get
                    ' Condition on the integer column "anulado". Equal is only the starting
                    ' operand and can be replaced on the returned object.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Espera() As WhereParameter
                Get
                    ' Condition on the integer column "espera", built exactly like Anulado.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Nit() As WhereParameter
                Get
                    ' Condition on "nit". The value goes in a Char(20) parameter, not the VarChar
                    ' used for Numero.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    ' Condition on the DateTime column "fecha", carried by a DateTime @Fecha
                    ' parameter.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cuentacontable() As WhereParameter
                Get
                    ' Condition on "cuentacontable", which Parameters declares as Char(20).
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Vendedor() As WhereParameter
                Get
                    ' Condition on "vendedor", which Parameters declares as Char(4).
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Vendedor, Parameters.Vendedor, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Valor() As WhereParameter
                Get
                    ' Condition on the decimal column "valor". It uses the same kind of Decimal
                    ' parameter that the insert and update commands send.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FECHACREACION() As WhereParameter
                Get
                    ' Condition on the upper-case column "FECHACREACION". The name is passed
                    ' exactly as ColumnNames spells it.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
                Get
                    ' Condition on "CLAVEUSUARIO", which Parameters declares as Char(8).
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TRASLADO_PYG() As WhereParameter
                Get
                    ' Condition on the integer column "TRASLADO_PYG".
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property SALDO() As WhereParameter
                Get
                    ' Condition on the decimal column "SALDO", built the same way as Valor.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.SALDO, Parameters.SALDO, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property IMPRIMIRSALDO() As WhereParameter
                Get
                    ' Condition on the integer column "IMPRIMIRSALDO".
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.IMPRIMIRSALDO, Parameters.IMPRIMIRSALDO, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
                Get
                    ' Condition on "NUM_DOC_ESPERA", which Parameters declares as VarChar(12).
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ZONA() As WhereParameter
                Get
                    ' Condition on "ZONA", which Parameters declares as Char(3).
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DOCUMENTO() As WhereParameter
                Get
                    ' Condition on "DOCUMENTO", declared as Char(12). It is the last of the 17
                    ' columns, and each column has one property here.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO, WhereParameter.Operand.Equal)
                    Me.clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' This is set once by the constructor and never replaced, so a tear-off always feeds
            ''' the query of the entity its clause was made for.
            ''' </summary>
            Private clause as WhereClause
        End Class
		
		
        ''' <summary>
        ''' Unlike TearOff, this caches the first parameter it creates, so reading Where.Numero any
        ''' number of times adds only one condition on numero. Use TearOff for a second condition on
        ''' the same column.
        ''' </summary>
        Public ReadOnly Property Numero() As WhereParameter 
            Get
                ' Because of the cache check, only the first read calls TearOff. That single call
                ' both creates the parameter and adds it to the query.
                If _Numero_W Is Nothing Then
                    ' Example: reading Where.Numero three times adds one condition. Reading
                    ' Where.Numero and then TearOff.Numero adds two.
                    _Numero_W = TearOff.Numero
                End If
                ' Later reads hand back the cached object and leave the query untouched.
                Return _Numero_W
            End Get
        End Property

        Public ReadOnly Property Mes() As WhereParameter 
            Get
                If _Mes_W Is Nothing Then
                    ' Same lazy cache for mes. The first read adds the condition, and later reads
                    ' return it.
                    _Mes_W = TearOff.Mes
                End If
                Return _Mes_W
            End Get
        End Property

        Public ReadOnly Property Anulado() As WhereParameter 
            Get
                If _Anulado_W Is Nothing Then
                    ' Anulado, Espera, TRASLADO_PYG and IMPRIMIRSALDO are the integer columns.
                    ' Their cached conditions behave the same way as the text ones.
                    _Anulado_W = TearOff.Anulado
                End If
                Return _Anulado_W
            End Get
        End Property

        Public ReadOnly Property Espera() As WhereParameter 
            Get
                If _Espera_W Is Nothing Then
                    ' The cached condition on espera is created here only while the field is still
                    ' Nothing.
                    _Espera_W = TearOff.Espera
                End If
                Return _Espera_W
            End Get
        End Property

        Public ReadOnly Property Nit() As WhereParameter 
            Get
                If _Nit_W Is Nothing Then
                    ' The cached condition on nit is created once per clause or per reset.
                    _Nit_W = TearOff.Nit
                End If
                Return _Nit_W
            End Get
        End Property

        Public ReadOnly Property Fecha() As WhereParameter 
            Get
                If _Fecha_W Is Nothing Then
                    ' A repeated read returns the condition already cached on fecha. Any further
                    ' bound on fecha has to come from TearOff.Fecha.
                    _Fecha_W = TearOff.Fecha
                End If
                Return _Fecha_W
            End Get
        End Property

        Public ReadOnly Property Cuentacontable() As WhereParameter 
            Get
                If _Cuentacontable_W Is Nothing Then
                    ' The cached condition on cuentacontable; the first read adds it to the query.
                    _Cuentacontable_W = TearOff.Cuentacontable
                End If
                Return _Cuentacontable_W
            End Get
        End Property

        Public ReadOnly Property Vendedor() As WhereParameter 
            Get
                If _Vendedor_W Is Nothing Then
                    ' The cached condition on vendedor; the first read adds it to the query.
                    _Vendedor_W = TearOff.Vendedor
                End If
                Return _Vendedor_W
            End Get
        End Property

        Public ReadOnly Property Valor() As WhereParameter 
            Get
                If _Valor_W Is Nothing Then
                    ' Once cached, this valor parameter stays until WhereClauseReset clears the
                    ' field or FlushData drops the whole clause.
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
            End Get
        End Property

        Public ReadOnly Property FECHACREACION() As WhereParameter 
            Get
                If _FECHACREACION_W Is Nothing Then
                    ' The cached condition on FECHACREACION; the first read adds it to the query.
                    _FECHACREACION_W = TearOff.FECHACREACION
                End If
                Return _FECHACREACION_W
            End Get
        End Property

        Public ReadOnly Property CLAVEUSUARIO() As WhereParameter 
            Get
                If _CLAVEUSUARIO_W Is Nothing Then
                    ' The cached condition on CLAVEUSUARIO; the first read adds it to the query.
                    _CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
                End If
                Return _CLAVEUSUARIO_W
            End Get
        End Property

        Public ReadOnly Property TRASLADO_PYG() As WhereParameter 
            Get
                If _TRASLADO_PYG_W Is Nothing Then
                    ' The cached condition on TRASLADO_PYG; the first read adds it to the query.
                    _TRASLADO_PYG_W = TearOff.TRASLADO_PYG
                End If
                Return _TRASLADO_PYG_W
            End Get
        End Property

        Public ReadOnly Property SALDO() As WhereParameter 
            Get
                If _SALDO_W Is Nothing Then
                    ' The cached condition on SALDO; the first read adds it to the query.
                    _SALDO_W = TearOff.SALDO
                End If
                Return _SALDO_W
            End Get
        End Property

        Public ReadOnly Property IMPRIMIRSALDO() As WhereParameter 
            Get
                If _IMPRIMIRSALDO_W Is Nothing Then
                    ' The cached condition on IMPRIMIRSALDO; the first read adds it to the query.
                    _IMPRIMIRSALDO_W = TearOff.IMPRIMIRSALDO
                End If
                Return _IMPRIMIRSALDO_W
            End Get
        End Property

        Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter 
            Get
                If _NUM_DOC_ESPERA_W Is Nothing Then
                    ' The cached condition on NUM_DOC_ESPERA; the first read adds it to the query.
                    _NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
                End If
                Return _NUM_DOC_ESPERA_W
            End Get
        End Property

        Public ReadOnly Property ZONA() As WhereParameter 
            Get
                If _ZONA_W Is Nothing Then
                    ' The cached condition on ZONA; the first read adds it to the query.
                    _ZONA_W = TearOff.ZONA
                End If
                Return _ZONA_W
            End Get
        End Property

        Public ReadOnly Property DOCUMENTO() As WhereParameter 
            Get
                If _DOCUMENTO_W Is Nothing Then
                    ' The cached condition on DOCUMENTO; the first read adds it to the query.
                    _DOCUMENTO_W = TearOff.DOCUMENTO
                End If
                Return _DOCUMENTO_W
            End Get
        End Property

        ''' <summary>
        ''' Each field holds the one parameter its cached property handed out. It is Nothing if that
        ''' property has not been read since the clause was built or last reset. These fields are
        ''' declared in a different order from the properties, so WhereClauseReset must be checked
        ''' against this whole list.
        ''' </summary>
        Private _TRASLADO_PYG_W As WhereParameter = Nothing
        Private _SALDO_W As WhereParameter = Nothing
        Private _IMPRIMIRSALDO_W As WhereParameter = Nothing
        Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
        Private _ZONA_W As WhereParameter = Nothing
        Private _DOCUMENTO_W As WhereParameter = Nothing
        Private _Numero_W As WhereParameter = Nothing
        Private _Mes_W As WhereParameter = Nothing
        Private _Anulado_W As WhereParameter = Nothing
        Private _Espera_W As WhereParameter = Nothing
        Private _Nit_W As WhereParameter = Nothing
        Private _Fecha_W As WhereParameter = Nothing
        Private _Cuentacontable_W As WhereParameter = Nothing
        Private _Vendedor_W As WhereParameter = Nothing
        Private _Valor_W As WhereParameter = Nothing
        Private _FECHACREACION_W As WhereParameter = Nothing
        Private _CLAVEUSUARIO_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clearing the cached fields and flushing the query's parameters must go together. If only
        ''' the query were flushed, the cached fields would keep returning parameters the query no
        ''' longer holds. If only the fields were cleared, the next read would add a second
        ''' condition alongside the old one.
        ''' </summary>
        Public Sub WhereClauseReset()

            ' The 17 assignments below cover every cache field declared above. A column added
            ' later needs its field cleared here too.
            _Numero_W = Nothing
            _Mes_W = Nothing
            _Anulado_W = Nothing
            _Espera_W = Nothing
            _Nit_W = Nothing
            _Fecha_W = Nothing
            _Cuentacontable_W = Nothing
            _Vendedor_W = Nothing
            _Valor_W = Nothing
            _FECHACREACION_W = Nothing
            _CLAVEUSUARIO_W = Nothing
            _TRASLADO_PYG_W = Nothing
            _SALDO_W = Nothing
            _IMPRIMIRSALDO_W = Nothing
            _NUM_DOC_ESPERA_W = Nothing
            _ZONA_W = Nothing
            _DOCUMENTO_W = Nothing
            ' The flush is called once on the entity's query as a whole, after all the caches are
            ' cleared.
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' Only the constructor sets this field. Both the cached properties, through TearOff, and
        ''' the tear-off itself reach the query through it.
        ''' </summary>
        Private _entity As BusinessEntity
        
        ''' <summary>
        ''' The clause holds the entity it was created for. Every parameter it makes is added to
        ''' that entity's Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        	
        ''' <summary>
        ''' This stays Nothing until TearOff is first read. After that, one instance serves every
        ''' later read.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter = Nothing
        ''' <summary>
        ''' One tear-off object per clause, created on first use. It keeps no parameters of its own,
        ''' so sharing it is harmless.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    ' Passing Me gives the tear-off access to this clause's _entity, so its
                    ' parameters land on the same query as the cached ones.
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

#End Region 	

    End Class

    ''' <summary>
    ''' Same pattern as WhereClause, but each parameter is added to the query's aggregate list
    ''' instead of its where list.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Each read creates a new AggregateParameter and adds it to the query. Two reads of the
        ''' same column add two aggregates.
        ''' </summary>
        Public class TearOffAggregateParameter

        ''' <summary>
        ''' As in the where tear-off, only the owning clause is kept. Its _entity is read through
        ''' the clause on each access.
        ''' </summary>
        Public Sub New(ByVal clause As AggregateClause)
            Me.clause = clause
        End Sub
		
	
        Public ReadOnly Property Numero() As AggregateParameter
            Get
                ' No operand is given, unlike the where tear-off. The AggregateParameter gets only
                ' the column "numero" and a new @Numero parameter.
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
                ' The parameter is added to the aggregate list at once, so the returned object is
                ' already part of the query.
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Mes() As AggregateParameter
            Get
                ' Aggregate on the Char(6) column "mes".
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Anulado() As AggregateParameter
            Get
                ' Aggregate on the integer column "anulado".
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Espera() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Nit() As AggregateParameter
            Get
                ' Aggregate on "nit".
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Fecha() As AggregateParameter
            Get
                ' Aggregate on the DateTime column "fecha".
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Cuentacontable() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Vendedor() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vendedor, Parameters.Vendedor)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Valor() As AggregateParameter
            Get
                ' Aggregate on the decimal column "valor".
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property FECHACREACION() As AggregateParameter
            Get
                ' Aggregate on the DateTime column "FECHACREACION".
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property TRASLADO_PYG() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property SALDO() As AggregateParameter
            Get
                ' Aggregate on the decimal column "SALDO".
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SALDO, Parameters.SALDO)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property IMPRIMIRSALDO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.IMPRIMIRSALDO, Parameters.IMPRIMIRSALDO)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property ZONA() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property DOCUMENTO() As AggregateParameter
            Get
                ' Aggregate on "DOCUMENTO", the last of the 17 columns, and each column has one
                ' property here.
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
                Me.clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


            ''' <summary>
            ''' This is fixed at construction, so every aggregate from this tear-off goes to the
            ''' query of that clause's entity.
            ''' </summary>
            Private clause as AggregateClause
        End Class
		
		
        ''' <summary>
        ''' Cached after the first read, so repeated reads add only one aggregate on numero.
        ''' </summary>
        Public ReadOnly Property Numero() As AggregateParameter 
            Get
                ' Only the first read goes through TearOff and adds an aggregate. Every later read
                ' returns the cached one.
                If _Numero_W Is Nothing Then
                    _Numero_W = TearOff.Numero
                End If
                ' The same object comes back on every read until AggregateClauseReset clears the
                ' field or FlushData drops the clause.
                Return _Numero_W
            End Get
        End Property

        Public ReadOnly Property Mes() As AggregateParameter 
            Get
                If _Mes_W Is Nothing Then
                    _Mes_W = TearOff.Mes
                End If
                Return _Mes_W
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

        Public ReadOnly Property Espera() As AggregateParameter 
            Get
                If _Espera_W Is Nothing Then
                    _Espera_W = TearOff.Espera
                End If
                Return _Espera_W
            End Get
        End Property

        Public ReadOnly Property Nit() As AggregateParameter 
            Get
                If _Nit_W Is Nothing Then
                    _Nit_W = TearOff.Nit
                End If
                Return _Nit_W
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

        Public ReadOnly Property Cuentacontable() As AggregateParameter 
            Get
                If _Cuentacontable_W Is Nothing Then
                    _Cuentacontable_W = TearOff.Cuentacontable
                End If
                Return _Cuentacontable_W
            End Get
        End Property

        Public ReadOnly Property Vendedor() As AggregateParameter 
            Get
                If _Vendedor_W Is Nothing Then
                    _Vendedor_W = TearOff.Vendedor
                End If
                Return _Vendedor_W
            End Get
        End Property

        Public ReadOnly Property Valor() As AggregateParameter 
            Get
                If _Valor_W Is Nothing Then
                    ' Example: reading Aggregate.Valor twice adds one aggregate on valor. Reading
                    ' Aggregate.TearOff.Valor twice adds two.
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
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

        Public ReadOnly Property TRASLADO_PYG() As AggregateParameter 
            Get
                If _TRASLADO_PYG_W Is Nothing Then
                    _TRASLADO_PYG_W = TearOff.TRASLADO_PYG
                End If
                Return _TRASLADO_PYG_W
            End Get
        End Property

        Public ReadOnly Property SALDO() As AggregateParameter 
            Get
                If _SALDO_W Is Nothing Then
                    _SALDO_W = TearOff.SALDO
                End If
                Return _SALDO_W
            End Get
        End Property

        Public ReadOnly Property IMPRIMIRSALDO() As AggregateParameter 
            Get
                If _IMPRIMIRSALDO_W Is Nothing Then
                    _IMPRIMIRSALDO_W = TearOff.IMPRIMIRSALDO
                End If
                Return _IMPRIMIRSALDO_W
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

        Public ReadOnly Property DOCUMENTO() As AggregateParameter 
            Get
                If _DOCUMENTO_W Is Nothing Then
                    _DOCUMENTO_W = TearOff.DOCUMENTO
                End If
                Return _DOCUMENTO_W
            End Get
        End Property

        ''' <summary>
        ''' These are the aggregate caches, one per column. They are separate from the where caches
        ''' that share their names, because each clause class has its own fields.
        ''' </summary>
        Private _TRASLADO_PYG_W As AggregateParameter = Nothing
        Private _SALDO_W As AggregateParameter = Nothing
        Private _IMPRIMIRSALDO_W As AggregateParameter = Nothing
        Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
        Private _ZONA_W As AggregateParameter = Nothing
        Private _DOCUMENTO_W As AggregateParameter = Nothing
        Private _Numero_W As AggregateParameter = Nothing
        Private _Mes_W As AggregateParameter = Nothing
        Private _Anulado_W As AggregateParameter = Nothing
        Private _Espera_W As AggregateParameter = Nothing
        Private _Nit_W As AggregateParameter = Nothing
        Private _Fecha_W As AggregateParameter = Nothing
        Private _Cuentacontable_W As AggregateParameter = Nothing
        Private _Vendedor_W As AggregateParameter = Nothing
        Private _Valor_W As AggregateParameter = Nothing
        Private _FECHACREACION_W As AggregateParameter = Nothing
        Private _CLAVEUSUARIO_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cached fields together with the query's aggregate list, for the same reason
        ''' as WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

        ' All 17 caches are cleared before the flush below. A column added later needs a line here
        ' as well.
        _Numero_W = Nothing
        _Mes_W = Nothing
        _Anulado_W = Nothing
        _Espera_W = Nothing
        _Nit_W = Nothing
        _Fecha_W = Nothing
        _Cuentacontable_W = Nothing
        _Vendedor_W = Nothing
        _Valor_W = Nothing
        _FECHACREACION_W = Nothing
        _CLAVEUSUARIO_W = Nothing
        _TRASLADO_PYG_W = Nothing
        _SALDO_W = Nothing
        _IMPRIMIRSALDO_W = Nothing
        _NUM_DOC_ESPERA_W = Nothing
        _ZONA_W = Nothing
        _DOCUMENTO_W = Nothing
            ' This method leaves the where caches and the where list alone. WhereClauseReset
            ' handles those.
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        ''' <summary>
        ''' Only the constructor below sets this field. The aggregate tear-off reads it through the
        ''' clause.
        ''' </summary>
        Private _entity As BusinessEntity
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' This stays Nothing until TearOff is first read. After that, one instance serves every
        ''' later read.
        ''' </summary>
        Private _tearOff As TearOffAggregateParameter = Nothing
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    ' Passing Me lets the tear-off reach this clause's _entity, so cached and
                    ' tear-off aggregates go to one query.
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

#End Region	

    End Class

#End Region	

#Region "Where Clause Usage"
    ''' <summary>
    ''' Adds nothing to the base behaviour. It is kept so subclasses can override AddNew from this
    ''' type.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' Dropping both clause objects makes the next read of Where or Aggregate build a fresh clause
    ''' with empty caches. Otherwise cached parameters from before the flush could be handed out
    ''' again.
    ''' </summary>
    Public Overrides Sub FlushData()
        ' Setting the fields to Nothing is enough. The Where and Aggregate getters build a new
        ' clause on their next read.
        Me._whereClause = nothing
        Me._aggregateClause = nothing
        ' The base class then clears its own data. The clause objects are dropped earlier in the
        ' same call.
        MyBase.FlushData()
    End Sub
		
    ''' <summary>
    ''' The procedure takes no parameters, so Nothing is passed as the list. The result is whatever
    ''' LoadFromSql reports for the load.
    ''' </summary>
    Public Function LoadAll() As Boolean
        Dim parameters As ListDictionary = Nothing        
        ' The procedure name is the SchemaStoredProcedure prefix followed by a fixed name, all
        ' inside one pair of brackets.
        Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_recibos1_2000LoadAll]", parameters, CommandType.StoredProcedure)
    End Function
        
    ''' <summary>
    ''' Numero is the only key column. The same single key is the only parameter given to the delete
    ''' procedure.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean
        ' The list has one entry, keyed by a new @Numero parameter (VarChar of 20), with the
        ' caller's string as its value.
        Dim paramList As ListDictionary = New ListDictionary()
        ' The key is the SqlParameter object itself and the value is the key text. For example,
        ' LoadByPrimaryKey("A1") pairs @Numero with "A1".
        paramList.Add(Parameters.Numero, Numero)

        ' LoadFromSql's Boolean is returned unchanged. This method adds no check of its own on
        ' whether a row came back.
        Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_recibos1_2000LoadByPrimaryKey]", paramList, CommandType.StoredProcedure)        
    End Function

#End Region
	
    Public Overridable Property Numero As String
        Get
            ' The value is read from the current row by the column name "numero". NULL handling is
            ' whatever GetString does, so check IsColumnNull first where NULL matters.
            Return MyBase.GetString(ColumnNames.Numero)
        End Get
        Set(ByVal Value As String)
            ' The value is written through SetString by column name. s_Numero also takes this path
            ' for non-empty text.
            MyBase.SetString(ColumnNames.Numero, Value)
        End Set
    End Property

    Public Overridable Property Mes As String
        Get
            ' Mes is read by its lower-case column name "mes".
            Return MyBase.GetString(ColumnNames.Mes)
        End Get
        Set(ByVal Value As String)
            ' s_Mes writes non-empty text through this setter, so an override of Mes also sees
            ' text-based writes.
            MyBase.SetString(ColumnNames.Mes, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer flag column, read and written through the base accessors by its column name.
    ''' </summary>
    Public Overridable Property Anulado As Int32
        Get
            Return MyBase.GetInteger(ColumnNames.Anulado)
        End Get
        Set(ByVal Value As Int32)
            ' s_Anulado assigns through this setter, so an override here also sees writes made as
            ' text.
            MyBase.SetInteger(ColumnNames.Anulado, Value)
        End Set
    End Property

    Public Overridable Property Espera As Int32
        Get
            ' The integer column "espera" uses the same accessors as Anulado.
            Return MyBase.GetInteger(ColumnNames.Espera)
        End Get
        Set(ByVal Value As Int32)
            MyBase.SetInteger(ColumnNames.Espera, Value)
        End Set
    End Property

    Public Overridable Property Nit As String
        Get
            ' The string column "nit" is read by name from the current row.
            Return MyBase.GetString(ColumnNames.Nit)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Nit, Value)
        End Set
    End Property

    Public Overridable Property Fecha As DateTime
        Get
            ' DateTime column "fecha". Unlike this typed property, s_Fecha can also store NULL.
            Return MyBase.GetDateTime(ColumnNames.Fecha)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.Fecha, Value)
        End Set
    End Property

    Public Overridable Property Cuentacontable As String
        Get
            ' The string column "cuentacontable" is read by name from the current row.
            Return MyBase.GetString(ColumnNames.Cuentacontable)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Cuentacontable, Value)
        End Set
    End Property

    Public Overridable Property Vendedor As String
        Get
            ' The string column "vendedor" is read by name from the current row.
            Return MyBase.GetString(ColumnNames.Vendedor)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Vendedor, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal amount column. The text form, s_Valor, is the way to store NULL.
    ''' </summary>
    Public Overridable Property Valor As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Valor)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Valor, Value)
        End Set
    End Property

    Public Overridable Property FECHACREACION As DateTime
        Get
            ' The upper-case column "FECHACREACION" is read as a DateTime.
            Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
        End Set
    End Property

    Public Overridable Property CLAVEUSUARIO As String
        Get
            ' The string column "CLAVEUSUARIO" is read by name from the current row.
            Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
        End Set
    End Property

    Public Overridable Property TRASLADO_PYG As Int32
        Get
            ' The integer column "TRASLADO_PYG" uses the same accessors as Anulado.
            Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
        End Get
        Set(ByVal Value As Int32)
            MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
        End Set
    End Property

    Public Overridable Property SALDO As Decimal
        Get
            ' The decimal column "SALDO" is handled like Valor.
            Return MyBase.GetDecimal(ColumnNames.SALDO)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.SALDO, Value)
        End Set
    End Property

    Public Overridable Property IMPRIMIRSALDO As Int32
        Get
            ' The integer column "IMPRIMIRSALDO" uses the same accessors as Anulado.
            Return MyBase.GetInteger(ColumnNames.IMPRIMIRSALDO)
        End Get
        Set(ByVal Value As Int32)
            MyBase.SetInteger(ColumnNames.IMPRIMIRSALDO, Value)
        End Set
    End Property

    Public Overridable Property NUM_DOC_ESPERA As String
        Get
            ' The string column "NUM_DOC_ESPERA" is read by name from the current row.
            Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
        End Set
    End Property

    Public Overridable Property ZONA As String
        Get
            ' The string column "ZONA" is read by name from the current row.
            Return MyBase.GetString(ColumnNames.ZONA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.ZONA, Value)
        End Set
    End Property

    Public Overridable Property DOCUMENTO As String
        Get
            ' The string column "DOCUMENTO" is read by name from the current row.
            Return MyBase.GetString(ColumnNames.DOCUMENTO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.DOCUMENTO, Value)
        End Set
    End Property


    ''' <summary>
    ''' Text form of Numero. A NULL column reads back as String.Empty, so NULL and an empty value
    ''' look the same through the s_ properties. The setter goes through the Overridable typed
    ''' property, so a subclass override of Numero also runs here.
    ''' </summary>
    Public Overridable Property s_Numero As String
        Get
            ' IsColumnNull is checked first, so the string conversion never runs on a NULL column.
            If Me.IsColumnNull(ColumnNames.Numero) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Numero)
            End If
        End Get
        Set(ByVal Value As String)
            ' With VB string comparison, Nothing compared to String.Empty is True, so both Nothing
            ' and "" set the column to NULL rather than storing an empty string.
            If String.Empty = value Then
                ' NULL is stored directly and the typed setter is skipped on this path. An
                ' override of Numero therefore does not see writes that clear the column.
                Me.SetColumnNull(ColumnNames.Numero)
            Else
                ' Trace: s_Numero = "A1" is not equal to String.Empty, so SetStringAsString
                ' receives "A1" and its return value is assigned through Numero.
                Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_Mes As String
        Get
            ' Same NULL-first read for mes.
            If Me.IsColumnNull(ColumnNames.Mes) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Mes)
            End If
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" both reach SetColumnNull here.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Mes)
            Else
                ' Non-empty text passes through SetStringAsString and then the typed Mes setter.
                Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)
            End If
        End Set

    End Property

    ''' <summary>
    ''' Integer column exposed as text. A NULL reads back as String.Empty, and any non-empty text
    ''' goes through SetIntegerAsString before the typed setter.
    ''' </summary>
    Public Overridable Property s_Anulado As String
        Get
            If Me.IsColumnNull(ColumnNames.Anulado) Then
                Return String.Empty
            Else
                ' GetIntegerAsString formats the stored integer. It is reached only when the
                ' column is not NULL.
                Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
            End If
        End Get
        Set(ByVal Value As String)
            ' Example: s_Anulado = "" stores NULL, while s_Anulado = "0" stores zero through the
            ' Anulado setter. The two stay distinct on write.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Anulado)
            Else
                ' The Anulado setter receives whatever SetIntegerAsString returns.
                Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_Espera As String
        Get
            If Me.IsColumnNull(ColumnNames.Espera) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Espera)
            End If
        End Get
        Set(ByVal Value As String)
            ' The same NULL rule applies to espera.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Espera)
            Else
                ' Integer path, as for Anulado.
                Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_Nit As String
        Get
            If Me.IsColumnNull(ColumnNames.Nit) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Nit)
            End If
        End Get
        Set(ByVal Value As String)
            ' The same NULL rule applies to nit.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Nit)
            Else
                Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
            End If
        End Set

    End Property

    ''' <summary>
    ''' Date column exposed as text, converted by GetDateTimeAsString and SetDateTimeAsString. An
    ''' empty value maps to NULL in both directions.
    ''' </summary>
    Public Overridable Property s_Fecha As String
        Get
            If Me.IsColumnNull(ColumnNames.Fecha) Then
                Return String.Empty
            Else
                ' The value is read back as text only after the NULL check. A NULL fecha gives
                ' String.Empty rather than formatted text.
                Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Fecha)
            Else
                ' The DateTime that SetDateTimeAsString produces is stored through the Fecha
                ' setter.
                Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_Cuentacontable As String
        Get
            If Me.IsColumnNull(ColumnNames.Cuentacontable) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Cuentacontable)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                ' The same NULL rule applies to cuentacontable.
                Me.SetColumnNull(ColumnNames.Cuentacontable)
            Else
                Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_Vendedor As String
        Get
            If Me.IsColumnNull(ColumnNames.Vendedor) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Vendedor)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                ' The same NULL rule applies to vendedor.
                Me.SetColumnNull(ColumnNames.Vendedor)
            Else
                Me.Vendedor = MyBase.SetStringAsString(ColumnNames.Vendedor, Value)
            End If
        End Set

    End Property

    ''' <summary>
    ''' Decimal column exposed as text. An empty value stores NULL, not zero.
    ''' </summary>
    Public Overridable Property s_Valor As String
        Get
            If Me.IsColumnNull(ColumnNames.Valor) Then
                Return String.Empty
            Else
                ' GetDecimalAsString formats the stored amount, only for a non-NULL column.
                Return MyBase.GetDecimalAsString(ColumnNames.Valor)
            End If
        End Get
        Set(ByVal Value As String)
            ' Trace: s_Valor = "0" is not empty, so it takes the Else branch and stores zero. On
            ' read, zero comes back through GetDecimalAsString, while NULL comes back as
            ' String.Empty.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Valor)
            Else
                ' The Valor setter receives whatever SetDecimalAsString returns.
                Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_FECHACREACION As String
        Get
            If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
                Return String.Empty
            Else
                Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.FECHACREACION)
            Else
                ' The DateTime from SetDateTimeAsString is stored through FECHACREACION.
                Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_CLAVEUSUARIO As String
        Get
            If Me.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                ' The same NULL rule applies to CLAVEUSUARIO.
                Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
            Else
                Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_TRASLADO_PYG As String
        Get
            If Me.IsColumnNull(ColumnNames.TRASLADO_PYG) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_PYG)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
            Else
                ' Integer path, as for Anulado.
                Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_SALDO As String
        Get
            If Me.IsColumnNull(ColumnNames.SALDO) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.SALDO)
            End If
        End Get
        Set(ByVal Value As String)
            ' Empty text gives NULL for SALDO as well, not zero.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.SALDO)
            Else
                ' Decimal path, as for Valor.
                Me.SALDO = MyBase.SetDecimalAsString(ColumnNames.SALDO, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_IMPRIMIRSALDO As String
        Get
            If Me.IsColumnNull(ColumnNames.IMPRIMIRSALDO) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.IMPRIMIRSALDO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.IMPRIMIRSALDO)
            Else
                ' Integer path, as for Anulado.
                Me.IMPRIMIRSALDO = MyBase.SetIntegerAsString(ColumnNames.IMPRIMIRSALDO, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_NUM_DOC_ESPERA As String
        Get
            If Me.IsColumnNull(ColumnNames.NUM_DOC_ESPERA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.NUM_DOC_ESPERA)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
            Else
                ' Text path, as for Numero.
                Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_ZONA As String
        Get
            If Me.IsColumnNull(ColumnNames.ZONA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.ZONA)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.ZONA)
            Else
                ' Text path, as for Numero.
                Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
            End If
        End Set

    End Property

    Public Overridable Property s_DOCUMENTO As String
        Get
            If Me.IsColumnNull(ColumnNames.DOCUMENTO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.DOCUMENTO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                ' DOCUMENTO follows the same NULL rule as every other s_ setter in this class:
                ' Nothing or "" clears the column.
                Me.SetColumnNull(ColumnNames.DOCUMENTO)
            Else
                Me.DOCUMENTO = MyBase.SetStringAsString(ColumnNames.DOCUMENTO, Value)
            End If
        End Set

    End Property


    ''' <summary>
    ''' The insert procedure gets every column, including Numero, so the caller must set the key
    ''' before saving.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
        ' A new command is built on each call. Only its type, text and parameters are set here; no
        ' connection or transaction is assigned.
        Dim cmd As SqlCommand = New SqlCommand()
        ' With the StoredProcedure type, SqlClient binds parameters by name, so their order need
        ' not match the procedure's declaration order.
        cmd.CommandType = CommandType.StoredProcedure
        ' The insert procedure name follows the same bracketed prefix pattern as the load
        ' procedures.
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_recibos1_2000Insert]"
        
        ' All 17 parameters are filled in, each tied to its DataTable column with the Current row
        ' version.
        CreateParameters(cmd)
        Return cmd
    End Function

    ''' <summary>
    ''' Only the current version of Numero is sent, with no original-value parameter. The update
    ''' procedure can therefore locate a row only by the Numero it holds now, not by the value it
    ''' had when loaded.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        ' The update command is built the same way as the insert command; only the procedure name
        ' differs.
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_recibos1_2000Update]"
        
        ' The same 17 parameters as insert, including @Numero taken from the Current version.
        CreateParameters(cmd)
        Return cmd
    End Function

    ''' <summary>
    ''' The delete procedure takes only the key, Numero. No other column value is passed.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        ' The delete procedure uses the same schema prefix inside the brackets.
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_recibos1_2000Delete]"

        Dim p As SqlParameter
        ' Add returns the SqlParameter it was given, so p is the @Numero parameter now in
        ' cmd.Parameters.
        p = cmd.Parameters.Add(Parameters.Numero)
        p.SourceColumn = ColumnNames.Numero
        ' The Current version of numero is used, as in CreateParameters.
        p.SourceVersion = DataRowVersion.Current

        Return cmd
    End Function

    ''' <summary>
    ''' Insert and update share this list, so both stored procedures must accept all 17 parameters
    ''' under these names. SourceColumn tells the data adapter which DataTable column fills each
    ''' parameter. Each value must match the column name in ColumnNames exactly, or the parameter
    ''' gets no row value.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
        ' p is reused for all 17 entries. Each block adds a fresh parameter and then sets its
        ' source on that instance.
        Dim p As SqlParameter
        ' Parameters.Numero builds a new SqlParameter here, so this instance belongs only to cmd.
        p = cmd.Parameters.Add(Parameters.Numero)
        p.SourceColumn = ColumnNames.Numero
        ' With Current, the adapter takes the row's present value, so edits made since loading are
        ' what get sent.
        p.SourceVersion = DataRowVersion.Current

        ' @Mes, Char(6), comes from column "mes".
        p = cmd.Parameters.Add(Parameters.Mes)
        p.SourceColumn = ColumnNames.Mes
        p.SourceVersion = DataRowVersion.Current

        ' Integer columns are mapped the same way as text columns; only the parameter type
        ' differs.
        p = cmd.Parameters.Add(Parameters.Anulado)
        p.SourceColumn = ColumnNames.Anulado
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Espera)
        p.SourceColumn = ColumnNames.Espera
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Nit)
        p.SourceColumn = ColumnNames.Nit
        p.SourceVersion = DataRowVersion.Current

        ' The DateTime parameter for "fecha".
        p = cmd.Parameters.Add(Parameters.Fecha)
        p.SourceColumn = ColumnNames.Fecha
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cuentacontable)
        p.SourceColumn = ColumnNames.Cuentacontable
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Vendedor)
        p.SourceColumn = ColumnNames.Vendedor
        p.SourceVersion = DataRowVersion.Current

        ' The decimal amount from "valor".
        p = cmd.Parameters.Add(Parameters.Valor)
        p.SourceColumn = ColumnNames.Valor
        p.SourceVersion = DataRowVersion.Current

        ' The DateTime parameter for the upper-case "FECHACREACION" column.
        p = cmd.Parameters.Add(Parameters.FECHACREACION)
        p.SourceColumn = ColumnNames.FECHACREACION
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
        p.SourceColumn = ColumnNames.CLAVEUSUARIO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TRASLADO_PYG)
        p.SourceColumn = ColumnNames.TRASLADO_PYG
        p.SourceVersion = DataRowVersion.Current

        ' The decimal amount from "SALDO".
        p = cmd.Parameters.Add(Parameters.SALDO)
        p.SourceColumn = ColumnNames.SALDO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.IMPRIMIRSALDO)
        p.SourceColumn = ColumnNames.IMPRIMIRSALDO
        p.SourceVersion = DataRowVersion.Current

        ' VarChar(12) parameter for "NUM_DOC_ESPERA".
        p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
        p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ZONA)
        p.SourceColumn = ColumnNames.ZONA
        p.SourceVersion = DataRowVersion.Current

        ' This is the last of the 17 entries. A new column needs a block here and a matching
        ' parameter in both the insert and update procedures.
        p = cmd.Parameters.Add(Parameters.DOCUMENTO)
        p.SourceColumn = ColumnNames.DOCUMENTO
        p.SourceVersion = DataRowVersion.Current

    End Sub

    ''' <summary>
    ''' This is Nothing until Where is first read, and FlushData sets it back to Nothing.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
    ''' <summary>
    ''' Created on first read and kept until FlushData clears it. Conditions added through it
    ''' therefore build up on the same query until reset.
    ''' </summary>
    Public ReadOnly Property Where As WhereClause
        Get
            If _whereClause Is Nothing Then
                ' Me is passed so every parameter made through this clause goes to this entity's
                ' query.
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

    ''' <summary>
    ''' This is Nothing until Aggregate is first read, and FlushData sets it back.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
    ''' <summary>
    ''' Created on first read and cleared by FlushData, like Where.
    ''' </summary>
    Public ReadOnly Property Aggregate As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                ' The clause is built with Me, like Where.
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property


    ''' <summary>
    ''' Each property returns a new SqlParameter on every read. ADO.NET lets a parameter belong to
    ''' only one SqlParameterCollection, so one shared instance could not be added to both the
    ''' insert and update commands. Keep the name, type and size of each entry in step with the
    ''' stored procedure it feeds.
    ''' </summary>
    Protected class Parameters
        
        Public Shared ReadOnly Property Numero As SqlParameter
            Get
                ' VarChar of up to 20 characters, the same size as the key passed to
                ' LoadByPrimaryKey.
                Return New SqlParameter("@Numero", SqlDbType.VarChar, 20)
            End Get
        End Property
		
        Public Shared ReadOnly Property Mes As SqlParameter
            Get
                ' Fixed-length Char of 6, unlike the VarChar used for Numero.
                Return New SqlParameter("@Mes", SqlDbType.Char, 6)
            End Get
        End Property
		
        Public Shared ReadOnly Property Anulado As SqlParameter
            Get
                ' Size 0 is given for Int, DateTime and Decimal entries because these are
                ' fixed-size types, where the size is not used.
                Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
            End Get
        End Property
		
        ''' <summary>
        ''' Int with size 0, in the same form as Anulado.
        ''' </summary>
        Public Shared ReadOnly Property Espera As SqlParameter
            Get
                ' The name "@Espera" must match the procedure's parameter name exactly, since
                ' stored procedure calls are bound by name.
                Return New SqlParameter("@Espera", SqlDbType.Int, 0)
            End Get
        End Property
		
        Public Shared ReadOnly Property Nit As SqlParameter
            Get
                ' Char(20), the same size as Numero but fixed-length instead of VarChar.
                Return New SqlParameter("@Nit", SqlDbType.Char, 20)
            End Get
        End Property
		
        Public Shared ReadOnly Property Fecha As SqlParameter
            Get
                ' DateTime; FECHACREACION is declared the same way.
                Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
            End Get
        End Property
		
        Public Shared ReadOnly Property Cuentacontable As SqlParameter
            Get
                ' Char(20), as for Nit.
                Return New SqlParameter("@Cuentacontable", SqlDbType.Char, 20)
            End Get
        End Property
		
        Public Shared ReadOnly Property Vendedor As SqlParameter
            Get
                ' Char of 4. ZONA uses Char of 3 and CLAVEUSUARIO uses Char of 8.
                Return New SqlParameter("@Vendedor", SqlDbType.Char, 4)
            End Get
        End Property
		
        Public Shared ReadOnly Property Valor As SqlParameter
            Get
                ' Only the type is given here, with no precision or scale. SALDO is declared the
                ' same way.
                Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
            End Get
        End Property
		
        Public Shared ReadOnly Property FECHACREACION As SqlParameter
            Get
                ' DateTime, as for Fecha.
                Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
            End Get
        End Property
		
        Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
            Get
                Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
            End Get
        End Property
		
        Public Shared ReadOnly Property TRASLADO_PYG As SqlParameter
            Get
                ' Int with size 0, as for the other integer columns.
                Return New SqlParameter("@TRASLADO_PYG", SqlDbType.Int, 0)
            End Get
        End Property
		
        Public Shared ReadOnly Property SALDO As SqlParameter
            Get
                Return New SqlParameter("@SALDO", SqlDbType.Decimal, 0)
            End Get
        End Property
		
        Public Shared ReadOnly Property IMPRIMIRSALDO As SqlParameter
            Get
                ' Int with size 0, as for the other integer columns.
                Return New SqlParameter("@IMPRIMIRSALDO", SqlDbType.Int, 0)
            End Get
        End Property
		
        Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
            Get
                ' VarChar of 12, while DOCUMENTO uses Char of the same length.
                Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
            End Get
        End Property
		
        Public Shared ReadOnly Property ZONA As SqlParameter
            Get
                Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
            End Get
        End Property
		
        Public Shared ReadOnly Property DOCUMENTO As SqlParameter
            Get
                Return New SqlParameter("@DOCUMENTO", SqlDbType.Char, 12)
            End Get
        End Property
		
    End Class

#Region "Column Names"
		
''' <summary>
''' Column names as they appear in the data source. Some are lower case and some upper case, and
''' lookups against them are case-sensitive.
''' </summary>
Public class ColumnNames
		
    ''' <summary>
    ''' Const values are compiled into the code that uses them. A changed value reaches another
    ''' assembly only after that assembly is rebuilt.
    ''' </summary>
    Public Const Numero As String = "numero" 
    Public Const Mes As String = "mes" 
    Public Const Anulado As String = "anulado" 
    Public Const Espera As String = "espera" 
    Public Const Nit As String = "nit" 
    Public Const Fecha As String = "fecha" 
    Public Const Cuentacontable As String = "cuentacontable" 
    Public Const Vendedor As String = "vendedor" 
    Public Const Valor As String = "valor" 
    ''' <summary>
    ''' From here on the names are upper case and spelled the same as their properties.
    ''' </summary>
    Public Const FECHACREACION As String = "FECHACREACION" 
    Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO" 
    Public Const TRASLADO_PYG As String = "TRASLADO_PYG" 
    Public Const SALDO As String = "SALDO" 
    Public Const IMPRIMIRSALDO As String = "IMPRIMIRSALDO" 
    Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA" 
    Public Const ZONA As String = "ZONA" 
    Public Const DOCUMENTO As String = "DOCUMENTO" 

    ''' <summary>
    ''' This stays Nothing until the first ToPropertyName call and is not rebuilt afterwards.
    ''' </summary>
    Private Shared ht As Hashtable = Nothing	
    ''' <summary>
    ''' Maps a database column name to the property name, for example "cuentacontable" to
    ''' "Cuentacontable". Hashtable keys are case-sensitive and a missing key yields Nothing, so
    ''' ToPropertyName("Cuentacontable") returns Nothing.
    ''' </summary>
    Public Shared Function ToPropertyName(ByVal columnName As String) As String

        ' The table is built once, on first call, and is then shared by every caller through the
        ' Shared field.
        If ht Is Nothing Then
            ht = new Hashtable
            ' Keys are the column strings. Values are literals that must match the property
            ' identifiers, which PropertyNames also holds.
            ht(ColumnNames.Numero) = "Numero"
            ht(ColumnNames.Mes) = "Mes"
            ht(ColumnNames.Anulado) = "Anulado"
            ht(ColumnNames.Espera) = "Espera"
            ht(ColumnNames.Nit) = "Nit"
            ht(ColumnNames.Fecha) = "Fecha"
            ht(ColumnNames.Cuentacontable) = "Cuentacontable"
            ht(ColumnNames.Vendedor) = "Vendedor"
            ht(ColumnNames.Valor) = "Valor"
            ht(ColumnNames.FECHACREACION) = "FECHACREACION"
            ht(ColumnNames.CLAVEUSUARIO) = "CLAVEUSUARIO"
            ht(ColumnNames.TRASLADO_PYG) = "TRASLADO_PYG"
            ht(ColumnNames.SALDO) = "SALDO"
            ht(ColumnNames.IMPRIMIRSALDO) = "IMPRIMIRSALDO"
            ht(ColumnNames.NUM_DOC_ESPERA) = "NUM_DOC_ESPERA"
            ht(ColumnNames.ZONA) = "ZONA"
            ' There are 17 entries, one per column constant above.
            ht(ColumnNames.DOCUMENTO) = "DOCUMENTO"
        End if
        
        ' CType turns a missing key's Nothing into a Nothing string. Example:
        ' ToPropertyName("FECHACREACION") gives "FECHACREACION", while ToPropertyName("Fecha")
        ' gives Nothing because the key is "fecha".
        Return CType(ht(columnName), String)

    End Function	

End Class
#End Region	

#Region "Property Names"
		
''' <summary>
''' Names of the typed properties of this class, kept equal to the property identifiers.
''' </summary>
Public class PropertyNames
		
    ''' <summary>
    ''' For the eight upper-case columns the property name and the column name are the same string.
    ''' They differ only for the nine lower-case columns.
    ''' </summary>
    Public Const Numero As String = "Numero" 
    Public Const Mes As String = "Mes" 
    Public Const Anulado As String = "Anulado" 
    Public Const Espera As String = "Espera" 
    Public Const Nit As String = "Nit" 
    Public Const Fecha As String = "Fecha" 
    Public Const Cuentacontable As String = "Cuentacontable" 
    Public Const Vendedor As String = "Vendedor" 
    Public Const Valor As String = "Valor" 
    Public Const FECHACREACION As String = "FECHACREACION" 
    Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO" 
    Public Const TRASLADO_PYG As String = "TRASLADO_PYG" 
    Public Const SALDO As String = "SALDO" 
    Public Const IMPRIMIRSALDO As String = "IMPRIMIRSALDO" 
    Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA" 
    Public Const ZONA As String = "ZONA" 
    Public Const DOCUMENTO As String = "DOCUMENTO" 

    ''' <summary>
    ''' This table is separate from the one in ColumnNames and is built on the first ToColumnName
    ''' call.
    ''' </summary>
    Private Shared ht As Hashtable = Nothing	
    ''' <summary>
    ''' Reverse of ColumnNames.ToPropertyName. For example, "Numero" maps to "numero". A column name
    ''' or any other unknown key returns Nothing.
    ''' </summary>
    Public Shared Function ToColumnName(ByVal propertyName As String) As String

        If ht Is Nothing Then
            ht = New Hashtable
            ' The values come from ColumnNames, so a changed column constant flows into this table
            ' without editing it.
            ht(PropertyNames.Numero) = ColumnNames.Numero
            ht(PropertyNames.Mes) = ColumnNames.Mes
            ht(PropertyNames.Anulado) = ColumnNames.Anulado
            ht(PropertyNames.Espera) = ColumnNames.Espera
            ht(PropertyNames.Nit) = ColumnNames.Nit
            ht(PropertyNames.Fecha) = ColumnNames.Fecha
            ht(PropertyNames.Cuentacontable) = ColumnNames.Cuentacontable
            ht(PropertyNames.Vendedor) = ColumnNames.Vendedor
            ht(PropertyNames.Valor) = ColumnNames.Valor
            ht(PropertyNames.FECHACREACION) = ColumnNames.FECHACREACION
            ht(PropertyNames.CLAVEUSUARIO) = ColumnNames.CLAVEUSUARIO
            ht(PropertyNames.TRASLADO_PYG) = ColumnNames.TRASLADO_PYG
            ht(PropertyNames.SALDO) = ColumnNames.SALDO
            ht(PropertyNames.IMPRIMIRSALDO) = ColumnNames.IMPRIMIRSALDO
            ht(PropertyNames.NUM_DOC_ESPERA) = ColumnNames.NUM_DOC_ESPERA
            ht(PropertyNames.ZONA) = ColumnNames.ZONA
            ht(PropertyNames.DOCUMENTO) = ColumnNames.DOCUMENTO
        End If
        
        ' Example: ToColumnName("Valor") gives "valor", ToColumnName("SALDO") gives "SALDO", and
        ' ToColumnName("s_Valor") gives Nothing.
        Return CType(ht(propertyName), String)

    End Function
    	
End Class
#End Region	

#Region "String Property Names"
    ''' <summary>
    ''' Each value is the name of the matching s_ text property, for example "s_Valor" for s_Valor.
    ''' </summary>
    Public Class StringPropertyNames
		
        ''' <summary>
        ''' Neither ToPropertyName nor ToColumnName has entries for these s_ names, so looking one
        ''' up there returns Nothing.
        ''' </summary>
        Public Const Numero As String = "s_Numero"
        Public Const Mes As String = "s_Mes"
        Public Const Anulado As String = "s_Anulado"
        Public Const Espera As String = "s_Espera"
        Public Const Nit As String = "s_Nit"
        Public Const Fecha As String = "s_Fecha"
        Public Const Cuentacontable As String = "s_Cuentacontable"
        Public Const Vendedor As String = "s_Vendedor"
        Public Const Valor As String = "s_Valor"
        Public Const FECHACREACION As String = "s_FECHACREACION"
        Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
        Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
        Public Const SALDO As String = "s_SALDO"
        Public Const IMPRIMIRSALDO As String = "s_IMPRIMIRSALDO"
        Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
        Public Const ZONA As String = "s_ZONA"
        ''' <summary>
        ''' There is one constant per column, 17 in all, matching the 17 s_ properties.
        ''' </summary>
        Public Const DOCUMENTO As String = "s_DOCUMENTO"

    End Class
#End Region		
	
End Class
