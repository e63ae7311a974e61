#Region "Namespaces"

Imports System.Data.SqlClient
Imports System.Collections.Specialized
Imports MyGeneration.dOOdads


#End Region

''' <summary>
''' This entity is declared MustInherit, so instances always come from a derived class. Every load
''' and save goes through the proc_cotiza1_2000 stored procedures named below.
''' </summary>
Public MustInherit Class _cotiza1_2000
    Inherits SqlClientEntity

	''' <summary>
	''' Both names point at the table cotiza1_2000. Queries built with Where and Aggregate use these
	''' names.
	''' </summary>
	Public Sub New()
		' QuerySource and MappingName are the only state this constructor sets, and both get the
		' same literal. The stored procedure names used by LoadAll, LoadByPrimaryKey and the three
		' command builders are separate literals that read neither field. Changing the table name
		' here therefore leaves every proc_cotiza1_2000 name untouched, and those names would need
		' their own edits.
		Me.QuerySource = "cotiza1_2000"
		' The two assignments do not depend on each other, so their order carries no meaning.
		' Neither value is checked against the database when the object is built.
		Me.MappingName = "cotiza1_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' This class holds one cached where parameter per column for a single entity. Every parameter
    ''' it creates is added to that entity's Query, which is where the conditions are collected.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Every property read in this class builds a new WhereParameter and appends it to the
        ''' entity's query right away, even when the caller only wanted to look at it. A stray read
        ''' leaves an extra condition with no value set, and it stays queued until WhereClauseReset
        ''' flushes the query.
        ''' </summary>
        Public class TearOffWhereParameter

            ''' <summary>
            ''' The tear-off keeps only this reference. It reaches the entity through the clause's
            ''' private _entity field, which Visual Basic lets a nested class read. A clause of
            ''' Nothing is not checked here, so such a tear-off would fail with
            ''' NullReferenceException on its first property read.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
        
            Public ReadOnly Property Numero() As WhereParameter
                Get
                    ' Equal is only the starting operand. The caller sets the value to compare
                    ' against on the returned parameter.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
                    ' Conditions enter the entity's query in the order these properties are read,
                    ' with one AddWhereParemeter call per read. The object returned and the object
                    ' queued are the same instance, so a value set on the result changes the
                    ' queued condition itself.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Mes() As WhereParameter
                Get
                    ' The @Mes parameter made here is the Char(6) definition from Parameters. It
                    ' is the same definition insert and update send for mes.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Anulado() As WhereParameter
                Get
                    ' The condition carries an Int parameter, which matches the Integer type of
                    ' the entity's Anulado property and of the s_Anulado conversion.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    ' Fecha builds its condition with a DateTime parameter, and so do Vencimiento
                    ' and FECHACREACION below. All three share one definition shape in Parameters
                    ' and differ only in name.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Nit() As WhereParameter
                Get
                    ' The @Nit parameter attached to this condition is Char(20). The delete
                    ' command does not use it, since only numero identifies a row there.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Vendedor() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Vendedor, Parameters.Vendedor, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Valor() As WhereParameter
                Get
                    ' Where conditions on the Decimal columns use the same parameter definition as
                    ' insert and update, because both come from Parameters.Valor. The same holds
                    ' for Descuento, Iva and GARANTIA.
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

            Public ReadOnly Property Iva() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Iva, Parameters.Iva, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Vencimiento() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Vencimiento, Parameters.Vencimiento, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Bodega() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Bodega, Parameters.Bodega, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Espera() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FECHACREACION() As WhereParameter
                Get
                    ' From FECHACREACION on, the column text passed here is upper case and equals
                    ' the property name. The first twelve properties pass lower-case column names
                    ' that differ from the property name in case.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIONES() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property SITIOENT() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.SITIOENT, Parameters.SITIOENT, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FORMAPAG() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FORMAPAG, Parameters.FORMAPAG, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TIEMPOENT() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TIEMPOENT, Parameters.TIEMPOENT, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property GARANTIA() As WhereParameter
                Get
                    ' GARANTIA sits among text columns but is a Decimal column, so its condition
                    ' carries a Decimal parameter instead of a Char one.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.GARANTIA, Parameters.GARANTIA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PERDIDAS() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PERDIDAS, Parameters.PERDIDAS, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OTROS() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OTROS, Parameters.OTROS, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIONESA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONESA, Parameters.OBSERVACIONESA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIONESB() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONESB, Parameters.OBSERVACIONESB, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIONC() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONC, Parameters.OBSERVACIONC, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ZONA() As WhereParameter
                Get
                    ' ZONA is the last of 25 tear-off properties, one for each constant in
                    ' ColumnNames. A column added to the table needs a property here, in
                    ' WhereClause, in both aggregate classes, and among the typed and s_
                    ' properties. Without that, it cannot be filtered or aggregated through these
                    ' classes.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' This is set once by the constructor and never reassigned. A tear-off therefore stays
            ''' bound to the clause that created it, and through that clause to one entity.
            ''' </summary>
            Private _clause as WhereClause
        End Class
        
        ''' <summary>
        ''' This is created on first use and reused afterwards. It holds nothing but its owner, so
        ''' keeping one instance only saves allocations; every property read on it still adds a new
        ''' parameter.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                ' The check runs on every read, so after the first one every where property in
                ' this clause shares one tear-off. WhereClauseReset does not clear _tearOff. The
                ' tear-off survives a reset and keeps working because it caches no parameters.
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        ''' <summary>
        ''' This stays Nothing until TearOff is first read, either directly or through one of the
        ''' cached column properties below.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter
#End Region' TearOffs			

        ''' <summary>
        ''' The entity passed in is the one whose Query receives the parameters. Where always passes
        ''' the owning entity.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            ' This is the clause's only link to a query. The value is not checked, so a clause
            ' built with Nothing fails on its first property read, when the tear-off asks it for
            ' Query.
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' The first read adds an equality condition on numero to the query and caches it. Later
        ''' reads return that same object and add nothing, so reading Where.Numero twice still gives
        ''' one condition. To test one column twice, such as a lower and an upper bound, read
        ''' TearOff.Numero once per condition.
        ''' </summary>
        Public ReadOnly Property Numero() As WhereParameter 
            Get
                ' A cached field that is not Nothing is returned as is, with no check that the
                ' query still holds it. For example, read Where.Numero and set a value, then read
                ' Where.Numero again and set another value. The query still holds one numero
                ' condition, now carrying the second value.
                If _Numero_W Is Nothing Then
                    ' The cached object is the very one the tear-off queued. Whatever the caller
                    ' sets on it therefore reaches the query without a further call.
                    _Numero_W = TearOff.Numero
                End If
                Return _Numero_W
            End Get
        End Property

        Public ReadOnly Property Mes() As WhereParameter 
            Get
                If _Mes_W Is Nothing Then
                    _Mes_W = TearOff.Mes
                End If
                Return _Mes_W
            End Get
        End Property

        Public ReadOnly Property Anulado() As WhereParameter 
            Get
                ' Mixing the two access paths adds conditions. Where.Anulado followed by
                ' Where.TearOff.Anulado queues two anulado conditions, because only the first of
                ' them is cached.
                If _Anulado_W Is Nothing Then
                    _Anulado_W = TearOff.Anulado
                End If
                Return _Anulado_W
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

        Public ReadOnly Property Nit() As WhereParameter 
            Get
                If _Nit_W Is Nothing Then
                    _Nit_W = TearOff.Nit
                End If
                Return _Nit_W
            End Get
        End Property

        Public ReadOnly Property Vendedor() As WhereParameter 
            Get
                If _Vendedor_W Is Nothing Then
                    _Vendedor_W = TearOff.Vendedor
                End If
                Return _Vendedor_W
            End Get
        End Property

        Public ReadOnly Property Valor() As WhereParameter 
            Get
                ' The cache is per column and per clause. Reading Where.Valor and then Where.Iva
                ' queues one condition for each column, and each stays cached independently of the
                ' other.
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

        Public ReadOnly Property Iva() As WhereParameter 
            Get
                If _Iva_W Is Nothing Then
                    _Iva_W = TearOff.Iva
                End If
                Return _Iva_W
            End Get
        End Property

        Public ReadOnly Property Vencimiento() As WhereParameter 
            Get
                If _Vencimiento_W Is Nothing Then
                    _Vencimiento_W = TearOff.Vencimiento
                End If
                Return _Vencimiento_W
            End Get
        End Property

        Public ReadOnly Property Bodega() As WhereParameter 
            Get
                If _Bodega_W Is Nothing Then
                    _Bodega_W = TearOff.Bodega
                End If
                Return _Bodega_W
            End Get
        End Property

        Public ReadOnly Property Espera() As WhereParameter 
            Get
                If _Espera_W Is Nothing Then
                    _Espera_W = TearOff.Espera
                End If
                Return _Espera_W
            End Get
        End Property

        Public ReadOnly Property FECHACREACION() As WhereParameter 
            Get
                ' FECHACREACION is cached exactly like the lower-case columns. The case of the
                ' column name makes no difference to the caching.
                If _FECHACREACION_W Is Nothing Then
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

        Public ReadOnly Property OBSERVACIONES() As WhereParameter 
            Get
                If _OBSERVACIONES_W Is Nothing Then
                    _OBSERVACIONES_W = TearOff.OBSERVACIONES
                End If
                Return _OBSERVACIONES_W
            End Get
        End Property

        Public ReadOnly Property SITIOENT() As WhereParameter 
            Get
                If _SITIOENT_W Is Nothing Then
                    _SITIOENT_W = TearOff.SITIOENT
                End If
                Return _SITIOENT_W
            End Get
        End Property

        Public ReadOnly Property FORMAPAG() As WhereParameter 
            Get
                If _FORMAPAG_W Is Nothing Then
                    _FORMAPAG_W = TearOff.FORMAPAG
                End If
                Return _FORMAPAG_W
            End Get
        End Property

        Public ReadOnly Property TIEMPOENT() As WhereParameter 
            Get
                If _TIEMPOENT_W Is Nothing Then
                    _TIEMPOENT_W = TearOff.TIEMPOENT
                End If
                Return _TIEMPOENT_W
            End Get
        End Property

        Public ReadOnly Property GARANTIA() As WhereParameter 
            Get
                If _GARANTIA_W Is Nothing Then
                    _GARANTIA_W = TearOff.GARANTIA
                End If
                Return _GARANTIA_W
            End Get
        End Property

        Public ReadOnly Property PERDIDAS() As WhereParameter 
            Get
                If _PERDIDAS_W Is Nothing Then
                    _PERDIDAS_W = TearOff.PERDIDAS
                End If
                Return _PERDIDAS_W
            End Get
        End Property

        Public ReadOnly Property OTROS() As WhereParameter 
            Get
                ' OTROS follows the same lazy rule. The field below stays Nothing until this
                ' getter first runs after construction or after a reset.
                If _OTROS_W Is Nothing Then
                    _OTROS_W = TearOff.OTROS
                End If
                Return _OTROS_W
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONESA() As WhereParameter 
            Get
                If _OBSERVACIONESA_W Is Nothing Then
                    _OBSERVACIONESA_W = TearOff.OBSERVACIONESA
                End If
                Return _OBSERVACIONESA_W
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONESB() As WhereParameter 
            Get
                If _OBSERVACIONESB_W Is Nothing Then
                    _OBSERVACIONESB_W = TearOff.OBSERVACIONESB
                End If
                Return _OBSERVACIONESB_W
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

        Public ReadOnly Property ZONA() As WhereParameter 
            Get
                If _ZONA_W Is Nothing Then
                    _ZONA_W = TearOff.ZONA
                End If
                Return _ZONA_W
            End Get
        End Property

        ''' <summary>
        ''' Each of these 25 fields is Nothing until its property is first read, and again after
        ''' WhereClauseReset. Otherwise it holds the parameter that property queued on the entity's
        ''' query.
        ''' </summary>
        Private _Numero_W As WhereParameter = Nothing
        Private _Mes_W As WhereParameter = Nothing
        Private _Anulado_W As WhereParameter = Nothing
        Private _Fecha_W As WhereParameter = Nothing
        Private _Nit_W As WhereParameter = Nothing
        Private _Vendedor_W As WhereParameter = Nothing
        Private _Valor_W As WhereParameter = Nothing
        Private _Descuento_W As WhereParameter = Nothing
        Private _Iva_W As WhereParameter = Nothing
        Private _Vencimiento_W As WhereParameter = Nothing
        Private _Bodega_W As WhereParameter = Nothing
        Private _Espera_W As WhereParameter = Nothing
        Private _FECHACREACION_W As WhereParameter = Nothing
        Private _CLAVEUSUARIO_W As WhereParameter = Nothing
        Private _OBSERVACIONES_W As WhereParameter = Nothing
        Private _SITIOENT_W As WhereParameter = Nothing
        Private _FORMAPAG_W As WhereParameter = Nothing
        Private _TIEMPOENT_W As WhereParameter = Nothing
        Private _GARANTIA_W As WhereParameter = Nothing
        Private _PERDIDAS_W As WhereParameter = Nothing
        Private _OTROS_W As WhereParameter = Nothing
        Private _OBSERVACIONESA_W As WhereParameter = Nothing
        Private _OBSERVACIONESB_W As WhereParameter = Nothing
        Private _OBSERVACIONC_W As WhereParameter = Nothing
        Private _ZONA_W As WhereParameter = Nothing

        ''' <summary>
        ''' This reset has to clear both the cached column parameters and the parameters already
        ''' queued on the entity's query. Flushing the query alone would leave the properties below
        ''' returning cached objects that are no longer in the query, so values set on them would
        ''' never reach it. Clearing the cache alone would leave the old conditions queued, and the
        ''' next property read would queue a second condition for the same column.
        ''' </summary>
        Public Sub WhereClauseReset()

            ' Only the 25 column caches are cleared here. _tearOff and _entity are kept, so after
            ' a reset the same clause keeps serving the same entity.
            _Numero_W = Nothing
            _Mes_W = Nothing
            _Anulado_W = Nothing
            _Fecha_W = Nothing
            _Nit_W = Nothing
            _Vendedor_W = Nothing
            _Valor_W = Nothing
            _Descuento_W = Nothing
            _Iva_W = Nothing
            _Vencimiento_W = Nothing
            _Bodega_W = Nothing
            _Espera_W = Nothing
            _FECHACREACION_W = Nothing
            _CLAVEUSUARIO_W = Nothing
            _OBSERVACIONES_W = Nothing
            _SITIOENT_W = Nothing
            _FORMAPAG_W = Nothing
            _TIEMPOENT_W = Nothing
            _GARANTIA_W = Nothing
            _PERDIDAS_W = Nothing
            _OTROS_W = Nothing
            _OBSERVACIONESA_W = Nothing
            _OBSERVACIONESB_W = Nothing
            _OBSERVACIONC_W = Nothing
            _ZONA_W = Nothing
            ' Flushing the query also removes conditions queued through TearOff. Those have no
            ' cache field, and this class offers no other way to clear them. After this line, the
            ' next read of any property starts a new condition.
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' The nested tear-off reads this through _clause._entity. It is never reassigned after the
        ''' constructor.
        ''' </summary>
        Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' The clause is created on first use and kept until FlushData. Its cached column parameters
    ''' therefore carry over from one query to the next unless WhereClauseReset is called in
    ''' between.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            ' The clause is built with Me, so its conditions always land in this entity's own
            ' Query. FlushData is the only place that sets the field back to Nothing.
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property
	
    ''' <summary>
    ''' This holds Nothing until the first read of Where, and again after FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' This is the aggregate counterpart of WhereClause, with one cached AggregateParameter per
    ''' column, each added to the owning entity's Query.
    ''' </summary>
    Public Class AggregateClause

#Region "TearOff's"
        ''' <summary>
        ''' Each read here adds a new aggregate on the column, so the same column can appear more
        ''' than once in the select list. The cached properties on AggregateClause add it only once.
        ''' </summary>
        Public class TearOffAggregateParameter

            ''' <summary>
            ''' This stores the clause. Like the where tear-off, it reaches the entity only through
            ''' the clause's private _entity field and does not check for Nothing.
            ''' </summary>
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

		    Public ReadOnly Property Mes() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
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

		    Public ReadOnly Property Fecha() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property Nit() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property Vendedor() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vendedor, Parameters.Vendedor)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property Valor() As AggregateParameter
			    Get
                    ' The Decimal columns Valor, Descuento, Iva and GARANTIA get Decimal
                    ' parameters for their aggregates. The text columns get Char parameters of
                    ' their own widths, all taken from Parameters.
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

		    Public ReadOnly Property Iva() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Iva, Parameters.Iva)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property Vencimiento() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vencimiento, Parameters.Vencimiento)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property Bodega() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Bodega, Parameters.Bodega)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property Espera() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property FECHACREACION() As AggregateParameter
			    Get
                    ' Upper-case column names such as "FECHACREACION" reach the aggregate
                    ' unchanged, exactly as ColumnNames spells them.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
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

		    Public ReadOnly Property SITIOENT() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SITIOENT, Parameters.SITIOENT)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property FORMAPAG() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FORMAPAG, Parameters.FORMAPAG)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property TIEMPOENT() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TIEMPOENT, Parameters.TIEMPOENT)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property GARANTIA() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.GARANTIA, Parameters.GARANTIA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property PERDIDAS() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PERDIDAS, Parameters.PERDIDAS)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property OTROS() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OTROS, Parameters.OTROS)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property OBSERVACIONESA() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONESA, Parameters.OBSERVACIONESA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property

		    Public ReadOnly Property OBSERVACIONESB() As AggregateParameter
			    Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONESB, Parameters.OBSERVACIONESB)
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

		    Public ReadOnly Property ZONA() As AggregateParameter
			    Get
                    ' As in the where tear-off, there is one property per column, 25 in all, and
                    ' the list has to stay aligned with ColumnNames and Parameters.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where			
			    End Get
		    End Property


            ''' <summary>
            ''' This is never reassigned after construction, so each tear-off serves one aggregate
            ''' clause for its whole life.
            ''' </summary>
            Private _clause as AggregateClause
        End Class
        
        ''' <summary>
        ''' This is reused the same way as the where tear-off. Each read of one of its properties
        ''' still queues a new aggregate.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                ' AggregateClauseReset does not clear this field either. The tear-off survives
                ' resets because it holds no aggregate of its own.
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        ''' <summary>
        ''' This stays Nothing until TearOff or a cached aggregate property is first read.
        ''' </summary>
        Private _tearOff As TearOffAggregateParameter
#End Region' TearOffs			

        ''' <summary>
        ''' The entity passed in owns the Query that receives the aggregate parameters. Aggregate
        ''' always passes the owning entity.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            ' This is the only link to the query. It is not checked for Nothing, so a clause built
            ' without an entity fails on its first property read.
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' The first read queues the aggregate on numero and caches it. Later reads return the same
        ''' object until AggregateClauseReset.
        ''' </summary>
        Public ReadOnly Property Numero() As AggregateParameter 
            Get
                ' A cache that is not Nothing is returned without queueing again. For example,
                ' reading Aggregate.Valor three times adds one valor aggregate, while reading
                ' Aggregate.TearOff.Valor three times adds three.
                If _Numero_W Is Nothing Then
                    ' The cached object and the queued one are the same instance, so settings made
                    ' on a later read still affect the single queued aggregate.
                    _Numero_W = TearOff.Numero
                End If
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

        Public ReadOnly Property Fecha() As AggregateParameter 
            Get
                If _Fecha_W Is Nothing Then
                    _Fecha_W = TearOff.Fecha
                End If
                Return _Fecha_W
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

        Public ReadOnly Property Iva() As AggregateParameter 
            Get
                If _Iva_W Is Nothing Then
                    _Iva_W = TearOff.Iva
                End If
                Return _Iva_W
            End Get
        End Property

        Public ReadOnly Property Vencimiento() As AggregateParameter 
            Get
                If _Vencimiento_W Is Nothing Then
                    _Vencimiento_W = TearOff.Vencimiento
                End If
                Return _Vencimiento_W
            End Get
        End Property

        Public ReadOnly Property Bodega() As AggregateParameter 
            Get
                If _Bodega_W Is Nothing Then
                    _Bodega_W = TearOff.Bodega
                End If
                Return _Bodega_W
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

        Public ReadOnly Property OBSERVACIONES() As AggregateParameter 
            Get
                If _OBSERVACIONES_W Is Nothing Then
                    _OBSERVACIONES_W = TearOff.OBSERVACIONES
                End If
                Return _OBSERVACIONES_W
            End Get
        End Property

        Public ReadOnly Property SITIOENT() As AggregateParameter 
            Get
                If _SITIOENT_W Is Nothing Then
                    _SITIOENT_W = TearOff.SITIOENT
                End If
                Return _SITIOENT_W
            End Get
        End Property

        Public ReadOnly Property FORMAPAG() As AggregateParameter 
            Get
                If _FORMAPAG_W Is Nothing Then
                    _FORMAPAG_W = TearOff.FORMAPAG
                End If
                Return _FORMAPAG_W
            End Get
        End Property

        Public ReadOnly Property TIEMPOENT() As AggregateParameter 
            Get
                If _TIEMPOENT_W Is Nothing Then
                    _TIEMPOENT_W = TearOff.TIEMPOENT
                End If
                Return _TIEMPOENT_W
            End Get
        End Property

        Public ReadOnly Property GARANTIA() As AggregateParameter 
            Get
                ' GARANTIA's cached aggregate is independent of the where clause. Resetting one
                ' clause leaves the other clause's caches and query list in place.
                If _GARANTIA_W Is Nothing Then
                    _GARANTIA_W = TearOff.GARANTIA
                End If
                Return _GARANTIA_W
            End Get
        End Property

        Public ReadOnly Property PERDIDAS() As AggregateParameter 
            Get
                If _PERDIDAS_W Is Nothing Then
                    _PERDIDAS_W = TearOff.PERDIDAS
                End If
                Return _PERDIDAS_W
            End Get
        End Property

        Public ReadOnly Property OTROS() As AggregateParameter 
            Get
                If _OTROS_W Is Nothing Then
                    _OTROS_W = TearOff.OTROS
                End If
                Return _OTROS_W
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONESA() As AggregateParameter 
            Get
                If _OBSERVACIONESA_W Is Nothing Then
                    _OBSERVACIONESA_W = TearOff.OBSERVACIONESA
                End If
                Return _OBSERVACIONESA_W
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONESB() As AggregateParameter 
            Get
                If _OBSERVACIONESB_W Is Nothing Then
                    _OBSERVACIONESB_W = TearOff.OBSERVACIONESB
                End If
                Return _OBSERVACIONESB_W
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

        Public ReadOnly Property ZONA() As AggregateParameter 
            Get
                If _ZONA_W Is Nothing Then
                    _ZONA_W = TearOff.ZONA
                End If
                Return _ZONA_W
            End Get
        End Property

        ''' <summary>
        ''' These follow the same rule as the where caches. Each is Nothing until first read or
        ''' after AggregateClauseReset, and otherwise holds the aggregate its property queued.
        ''' </summary>
        Private _Numero_W As AggregateParameter = Nothing
        Private _Mes_W As AggregateParameter = Nothing
        Private _Anulado_W As AggregateParameter = Nothing
        Private _Fecha_W As AggregateParameter = Nothing
        Private _Nit_W As AggregateParameter = Nothing
        Private _Vendedor_W As AggregateParameter = Nothing
        Private _Valor_W As AggregateParameter = Nothing
        Private _Descuento_W As AggregateParameter = Nothing
        Private _Iva_W As AggregateParameter = Nothing
        Private _Vencimiento_W As AggregateParameter = Nothing
        Private _Bodega_W As AggregateParameter = Nothing
        Private _Espera_W As AggregateParameter = Nothing
        Private _FECHACREACION_W As AggregateParameter = Nothing
        Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
        Private _OBSERVACIONES_W As AggregateParameter = Nothing
        Private _SITIOENT_W As AggregateParameter = Nothing
        Private _FORMAPAG_W As AggregateParameter = Nothing
        Private _TIEMPOENT_W As AggregateParameter = Nothing
        Private _GARANTIA_W As AggregateParameter = Nothing
        Private _PERDIDAS_W As AggregateParameter = Nothing
        Private _OTROS_W As AggregateParameter = Nothing
        Private _OBSERVACIONESA_W As AggregateParameter = Nothing
        Private _OBSERVACIONESB_W As AggregateParameter = Nothing
        Private _OBSERVACIONC_W As AggregateParameter = Nothing
        Private _ZONA_W As AggregateParameter = Nothing

        ''' <summary>
        ''' As with WhereClauseReset, both the cached fields and the query's aggregate list must be
        ''' cleared. Clearing only one of them leaves either stale objects or duplicate aggregates.
        ''' </summary>
        Public Sub AggregateClauseReset()

        ' The caches are cleared first and the query's aggregate list is flushed afterwards. No
        ' property is read in between, so nothing can be queued against the old state during the
        ' reset.
        _Numero_W = Nothing
        _Mes_W = Nothing
        _Anulado_W = Nothing
        _Fecha_W = Nothing
        _Nit_W = Nothing
        _Vendedor_W = Nothing
        _Valor_W = Nothing
        _Descuento_W = Nothing
        _Iva_W = Nothing
        _Vencimiento_W = Nothing
        _Bodega_W = Nothing
        _Espera_W = Nothing
        _FECHACREACION_W = Nothing
        _CLAVEUSUARIO_W = Nothing
        _OBSERVACIONES_W = Nothing
        _SITIOENT_W = Nothing
        _FORMAPAG_W = Nothing
        _TIEMPOENT_W = Nothing
        _GARANTIA_W = Nothing
        _PERDIDAS_W = Nothing
        _OTROS_W = Nothing
        _OBSERVACIONESA_W = Nothing
        _OBSERVACIONESB_W = Nothing
        _OBSERVACIONC_W = Nothing
        _ZONA_W = Nothing
            ' This also removes aggregates queued through TearOff, which the cache fields never
            ' held. Where conditions on the same query are left alone, because only
            ' FlushAggregateParameters is called.
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        ''' <summary>
        ''' This is never reassigned after the constructor. The tear-off reads it through
        ''' _clause._entity.
        ''' </summary>
        Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' This follows the same life cycle as Where: one AggregateClause per entity, kept until
    ''' FlushData, with cached parameters carried over until AggregateClauseReset.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            ' The clause is built with Me on first read. FlushData is the only place that sets the
            ' field back to Nothing, so a new AggregateClause appears only after a flush.
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' The override only calls the base method. Anything set on the new row has to come after
	''' MyBase.AddNew, since that call creates the row.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
		
	End Sub
	
	''' <summary>
	''' Both clause objects are dropped here, so the next Where or Aggregate read builds a new
	''' clause with empty caches. Without this, parameters cached before the flush would be handed
	''' back to the next query.
	''' </summary>
	Public Overrides Sub FlushData()
		' The where clause is released here, not reset, because WhereClauseReset is not called. A
		' caller still holding the old clause object keeps its cached parameters, while code that
		' reads Where afterwards gets a new clause with empty caches.
		Me._whereClause = nothing
		' The aggregate clause is released the same way. Neither FlushWhereParameters nor
		' FlushAggregateParameters is called here, so whether the query's own lists are emptied is
		' left to MyBase.FlushData.
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' The procedure is called with Nothing for its parameters, since it takes none. The Boolean
	''' result is whatever LoadFromSql returns.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' This is declared as Nothing, not as an empty ListDictionary, so no parameter collection
		' is built for this call.
		Dim parametros As ListDictionary = Nothing
		
    	
		' The schema prefix goes inside the same brackets as the procedure name, so the name is
		' sent as one bracketed identifier.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_cotiza1_2000LoadAll]", parametros, CommandType.StoredProcedure)
		
	End Function

	Public Overridable Function LoadByPrimaryKey(Numero As String) As Boolean

        Dim parametros As ListDictionary = New ListDictionary()
        ' The dictionary key is a fresh SqlParameter named @Numero, which must match the
        ' procedure's parameter name. The value is the caller's string as given.
        parametros.Add(_cotiza1_2000.Parameters.Numero, Numero)

		' This uses the same bracketed name form as LoadAll, with the schema prefix inside the
		' brackets.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_cotiza1_2000LoadByPrimaryKey]", parametros, CommandType.StoredProcedure)

	End Function

	#Region "Properties"

	''' <summary>
	''' The typed properties read and write the column named in ColumnNames. For a null-aware string
	''' form, use the matching s_ property.
	''' </summary>
	Public Overridable Property Numero As String
		Get
			Return MyBase.GetString(ColumnNames.Numero)
		End Get
		Set(ByVal Value As String)
			' Numero is a String here but is sent as Char(12) in Parameters. The setter accepts a
			' longer value, and it is only shortened when a command sends the row.
			MyBase.SetString(ColumnNames.Numero, Value)
		End Set
	End Property

	Public Overridable Property Mes As String
		Get
			Return MyBase.GetString(ColumnNames.Mes)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Mes, Value)
		End Set
	End Property

	Public Overridable Property Anulado As Integer
		Get
			' Anulado and Espera are the two Integer properties. Both map to SqlDbType.Int in
			' Parameters and use the Integer string helpers in their s_ forms.
			Return MyBase.GetInteger(ColumnNames.Anulado)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Anulado, Value)
		End Set
	End Property

	Public Overridable Property Fecha As DateTime
		Get
			' Fecha, Vencimiento and FECHACREACION are the three DateTime properties. Each is sent
			' as SqlDbType.DateTime, and each s_ form converts through the DateTime helpers.
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property

	Public Overridable Property Nit As String
		Get
			Return MyBase.GetString(ColumnNames.Nit)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Nit, Value)
		End Set
	End Property

	Public Overridable Property Vendedor As String
		Get
			Return MyBase.GetString(ColumnNames.Vendedor)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Vendedor, Value)
		End Set
	End Property

	Public Overridable Property Valor As Decimal
		Get
			' Valor, Descuento, Iva and GARANTIA are the four Decimal properties. Each is sent as
			' SqlDbType.Decimal with size 0, and Parameters sets no precision or scale for them.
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

	Public Overridable Property Iva As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Iva)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Iva, Value)
		End Set
	End Property

	Public Overridable Property Vencimiento As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Vencimiento)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Vencimiento, Value)
		End Set
	End Property

	Public Overridable Property Bodega As String
		Get
			Return MyBase.GetString(ColumnNames.Bodega)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Bodega, Value)
		End Set
	End Property

	Public Overridable Property Espera As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Espera)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Espera, Value)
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

	Public Overridable Property OBSERVACIONES As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONES)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
		End Set
	End Property

	Public Overridable Property SITIOENT As String
		Get
			Return MyBase.GetString(ColumnNames.SITIOENT)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.SITIOENT, Value)
		End Set
	End Property

	Public Overridable Property FORMAPAG As String
		Get
			Return MyBase.GetString(ColumnNames.FORMAPAG)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.FORMAPAG, Value)
		End Set
	End Property

	Public Overridable Property TIEMPOENT As String
		Get
			Return MyBase.GetString(ColumnNames.TIEMPOENT)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.TIEMPOENT, Value)
		End Set
	End Property

	Public Overridable Property GARANTIA As Decimal
		Get
			' GARANTIA is Decimal even though the columns around it are text, so its s_ form uses
			' the Decimal conversion helpers.
			Return MyBase.GetDecimal(ColumnNames.GARANTIA)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.GARANTIA, Value)
		End Set
	End Property

	Public Overridable Property PERDIDAS As String
		Get
			' PERDIDAS is a String property paired with a Char(40) parameter, the same width as
			' TIEMPOENT.
			Return MyBase.GetString(ColumnNames.PERDIDAS)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.PERDIDAS, Value)
		End Set
	End Property

	Public Overridable Property OTROS As String
		Get
			Return MyBase.GetString(ColumnNames.OTROS)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OTROS, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONESA As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONESA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OBSERVACIONESA, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONESB As String
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONESB)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.OBSERVACIONESB, Value)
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

	Public Overridable Property ZONA As String
		Get
			' ZONA is the last of the 25 typed properties. Every one of them is Overridable, and
			' each s_ setter below assigns through it, so an override here also sees values set
			' through s_ZONA.
			Return MyBase.GetString(ColumnNames.ZONA)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.ZONA, Value)
		End Set
	End Property

	#End Region

	#Region "String Properties"

	''' <summary>
	''' An empty string stands for database null in both directions. A null column reads back as
	''' String.Empty, and assigning String.Empty sets the column to null, so this property never
	''' writes an empty string to the column.
	''' </summary>
	Public Overridable Property s_Numero As String
		Get
			' IsColumnNull is checked first, so GetStringAsString is only asked for a value when
			' the column actually holds one.
			If MyBase.IsColumnNull(ColumnNames.Numero) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Numero)
			End If
		End Get
		Set(ByVal Value As String)
			' Visual Basic's = on strings treats Nothing as equal to String.Empty, so assigning
			' Nothing also sets the column to null. A value made only of spaces does not equal
			' String.Empty, so it is passed on for conversion instead.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Numero)
			Else
				' The converted value is assigned through the Overridable typed property. An
				' override of Numero in a derived class therefore also sees values set in string
				' form.
				Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Mes As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Mes) Then
				Return String.Empty
			Else
				' The text returned for a non-null mes comes from GetStringAsString. A null mes
				' and an empty result look the same to the caller.
				Return MyBase.GetStringAsString(ColumnNames.Mes)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Mes)
			Else
				Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Any text other than String.Empty goes to SetIntegerAsString for conversion. Only the empty
	''' string is handled here, and it becomes null.
	''' </summary>
	Public Overridable Property s_Anulado As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Anulado) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Anulado)
			Else
				' No Try block surrounds the conversion. Whatever SetIntegerAsString does with
				' text that is not an integer, including raising an exception, reaches the caller
				' of s_Anulado unchanged.
				Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Dates follow the same rule: String.Empty means null, and any other text is handed to
	''' SetDateTimeAsString to convert.
	''' </summary>
	Public Overridable Property s_Fecha As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Fecha) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Fecha)
			Else
				' Nothing catches a conversion failure here either, so text that
				' SetDateTimeAsString cannot read surfaces to the caller of s_Fecha.
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Nit As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Nit) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Nit)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Nit)
			Else
				' For example, assigning "" to s_Nit sets nit to null. Assigning any other text
				' passes it through SetStringAsString and then through the Overridable Nit setter.
				Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Vendedor As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Vendedor) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Vendedor)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Vendedor)
			Else
				Me.Vendedor = MyBase.SetStringAsString(ColumnNames.Vendedor, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Decimal columns follow the same rule: String.Empty sets null, and other text is converted by
	''' SetDecimalAsString.
	''' </summary>
	Public Overridable Property s_Valor As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Valor) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Valor)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Valor)
			Else
				' For example, "" sets valor to null. Any other text goes through
				' SetDecimalAsString, then through the Overridable Valor setter, and is not caught
				' if the conversion fails.
				Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Descuento As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Descuento) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Descuento)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Descuento)
			Else
				Me.Descuento = MyBase.SetDecimalAsString(ColumnNames.Descuento, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Iva As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Iva) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Iva)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Iva)
			Else
				Me.Iva = MyBase.SetDecimalAsString(ColumnNames.Iva, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Vencimiento As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Vencimiento) Then
				Return String.Empty
			Else
				' A null vencimiento and a null Fecha both read back as String.Empty. This getter
				' cannot tell a null date apart from any other empty result.
				Return MyBase.GetDateTimeAsString(ColumnNames.Vencimiento)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Vencimiento)
			Else
				Me.Vencimiento = MyBase.SetDateTimeAsString(ColumnNames.Vencimiento, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Bodega As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Bodega) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Bodega)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Bodega)
			Else
				Me.Bodega = MyBase.SetStringAsString(ColumnNames.Bodega, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Espera As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Espera) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Espera)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Espera)
			Else
				' Espera is the second Integer column and takes the same path as s_Anulado: ""
				' becomes null, and any other text goes to SetIntegerAsString.
				Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, Value)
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
				' FECHACREACION is the third column handled through SetDateTimeAsString. Like
				' Fecha and Vencimiento, an empty string clears it to null and does not write a
				' date.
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
				Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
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
				Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_SITIOENT As String
		Get
			If MyBase.IsColumnNull(ColumnNames.SITIOENT) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.SITIOENT)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.SITIOENT)
			Else
				Me.SITIOENT = MyBase.SetStringAsString(ColumnNames.SITIOENT, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_FORMAPAG As String
		Get
			If MyBase.IsColumnNull(ColumnNames.FORMAPAG) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.FORMAPAG)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.FORMAPAG)
			Else
				Me.FORMAPAG = MyBase.SetStringAsString(ColumnNames.FORMAPAG, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_TIEMPOENT As String
		Get
			If MyBase.IsColumnNull(ColumnNames.TIEMPOENT) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.TIEMPOENT)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.TIEMPOENT)
			Else
				Me.TIEMPOENT = MyBase.SetStringAsString(ColumnNames.TIEMPOENT, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_GARANTIA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.GARANTIA) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.GARANTIA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.GARANTIA)
			Else
				' GARANTIA is the only Decimal column among the upper-case names. Its string form
				' therefore uses GetDecimalAsString and SetDecimalAsString, while its neighbours
				' use the String helpers.
				Me.GARANTIA = MyBase.SetDecimalAsString(ColumnNames.GARANTIA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PERDIDAS As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PERDIDAS) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.PERDIDAS)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PERDIDAS)
			Else
				Me.PERDIDAS = MyBase.SetStringAsString(ColumnNames.PERDIDAS, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OTROS As String
		Get
			If MyBase.IsColumnNull(ColumnNames.OTROS) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OTROS)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.OTROS)
			Else
				Me.OTROS = MyBase.SetStringAsString(ColumnNames.OTROS, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONESA As String
		Get
			If MyBase.IsColumnNull(ColumnNames.OBSERVACIONESA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONESA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.OBSERVACIONESA)
			Else
				Me.OBSERVACIONESA = MyBase.SetStringAsString(ColumnNames.OBSERVACIONESA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONESB As String
		Get
			If MyBase.IsColumnNull(ColumnNames.OBSERVACIONESB) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONESB)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.OBSERVACIONESB)
			Else
				Me.OBSERVACIONESB = MyBase.SetStringAsString(ColumnNames.OBSERVACIONESB, Value)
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
				' ZONA closes the 25 s_ properties. Each follows the same null rule, and each name
				' appears in StringPropertyNames with the s_ prefix.
				Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
			End If
		End Set
	End Property

	#End Region

	#Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter on every read. This gives every command, and every
	''' where or aggregate parameter, its own instance. An SqlParameter can belong to only one
	''' parameter collection at a time, so adding a shared instance to a second command raises an
	''' ArgumentException.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' numero is Char(12). A string parameter with a Size sends at most that many
				' characters, so a longer value is cut to 12 rather than rejected. A shorter value
				' is padded with spaces by the char column. For example, "A17" is stored and read
				' back as "A17" followed by nine spaces.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				' mes is Char(6). Values longer than 6 characters are cut to 6.
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' SqlDbType.Int and SqlDbType.DateTime are fixed-size, so the size of 0 given for
				' them here has no effect.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				' Fecha, Vencimiento and FECHACREACION share this DateTime definition and differ
				' only in the parameter name.
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				' nit is Char(20). Values longer than 20 characters are cut, and shorter ones come
				' back space-padded.
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Vendedor As SqlParameter
			Get
				' vendedor is Char(4). Longer values are cut to 4 characters, and shorter ones are
				' space-padded by the column.
				Return New SqlParameter("@Vendedor", SqlDbType.Char, 4)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' The Decimal parameters Valor, Descuento, Iva and GARANTIA are all created with
				' size 0, and none of them sets Precision or Scale here.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descuento As SqlParameter
			Get
				Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Iva As SqlParameter
			Get
				Return New SqlParameter("@Iva", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Vencimiento As SqlParameter
			Get
				Return New SqlParameter("@Vencimiento", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Bodega As SqlParameter
			Get
				' bodega is Char(3). The same three-character limit applies to ZONA.
				Return New SqlParameter("@Bodega", SqlDbType.Char, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				' CLAVEUSUARIO is Char(8). Longer values are cut to 8 characters.
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				' OBSERVACIONES is Char(80), while OTROS and the lettered observation columns are
				' Char(78). Each limit applies separately.
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.Char, 80)
			End Get
		End Property
		
		Public Shared ReadOnly Property SITIOENT As SqlParameter
			Get
				' SITIOENT and FORMAPAG are both Char(30), so the same 30-character width applies
				' to each.
				Return New SqlParameter("@SITIOENT", SqlDbType.Char, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property FORMAPAG As SqlParameter
			Get
				Return New SqlParameter("@FORMAPAG", SqlDbType.Char, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property TIEMPOENT As SqlParameter
			Get
				' TIEMPOENT and PERDIDAS are both Char(40).
				Return New SqlParameter("@TIEMPOENT", SqlDbType.Char, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property GARANTIA As SqlParameter
			Get
				Return New SqlParameter("@GARANTIA", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property PERDIDAS As SqlParameter
			Get
				Return New SqlParameter("@PERDIDAS", SqlDbType.Char, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property OTROS As SqlParameter
			Get
				Return New SqlParameter("@OTROS", SqlDbType.Char, 78)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACIONESA As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONESA", SqlDbType.Char, 78)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACIONESB As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONESB", SqlDbType.Char, 78)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACIONC As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONC", SqlDbType.Char, 78)
			End Get
		End Property
		
		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				' As with every property here, the text "@ZONA" must match the parameter the
				' insert and update procedures declare. SqlClient passes stored procedure
				' parameters by name, so an entry's position in a command's list does not affect
				' which procedure parameter receives it.
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' These strings must match the column names returned by the load procedures, and they are also
	''' the SourceColumn of every command parameter. The first twelve are lower case and the rest
	''' upper case, matching the table.
	''' </summary>
	Public class ColumnNames
		
        ''' <summary>
        ''' Public Const values are copied into every assembly that uses them when that assembly is
        ''' compiled. A changed column name here therefore reaches other projects only after they
        ''' are rebuilt.
        ''' </summary>
        Public Const Numero As String = "numero"
        Public Const Mes As String = "mes"
        Public Const Anulado As String = "anulado"
        Public Const Fecha As String = "fecha"
        Public Const Nit As String = "nit"
        Public Const Vendedor As String = "vendedor"
        Public Const Valor As String = "valor"
        Public Const Descuento As String = "descuento"
        Public Const Iva As String = "iva"
        Public Const Vencimiento As String = "vencimiento"
        Public Const Bodega As String = "bodega"
        Public Const Espera As String = "espera"
        Public Const FECHACREACION As String = "FECHACREACION"
        Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
        Public Const OBSERVACIONES As String = "OBSERVACIONES"
        Public Const SITIOENT As String = "SITIOENT"
        Public Const FORMAPAG As String = "FORMAPAG"
        Public Const TIEMPOENT As String = "TIEMPOENT"
        Public Const GARANTIA As String = "GARANTIA"
        Public Const PERDIDAS As String = "PERDIDAS"
        Public Const OTROS As String = "OTROS"
        Public Const OBSERVACIONESA As String = "OBSERVACIONESA"
        Public Const OBSERVACIONESB As String = "OBSERVACIONESB"
        Public Const OBSERVACIONC As String = "OBSERVACIONC"
        Public Const ZONA As String = "ZONA"

		''' <summary>
		''' The map is built on the first call and kept in a Shared field for the life of the
		''' process. Hashtable keys compare case-sensitively by default, so "numero" finds Numero
		''' while "Numero" finds nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The map is filled on the first call only. Later calls skip straight to the lookup.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				' Inside ColumnNames, the bare name Numero resolves to this class's own constant,
				' so the key is "numero". The value is qualified to PropertyNames and gives
				' "Numero", so ToPropertyName("numero") returns "Numero".
				ht(Numero) = _cotiza1_2000.PropertyNames.Numero
				ht(Mes) = _cotiza1_2000.PropertyNames.Mes
				ht(Anulado) = _cotiza1_2000.PropertyNames.Anulado
				ht(Fecha) = _cotiza1_2000.PropertyNames.Fecha
				ht(Nit) = _cotiza1_2000.PropertyNames.Nit
				ht(Vendedor) = _cotiza1_2000.PropertyNames.Vendedor
				ht(Valor) = _cotiza1_2000.PropertyNames.Valor
				ht(Descuento) = _cotiza1_2000.PropertyNames.Descuento
				ht(Iva) = _cotiza1_2000.PropertyNames.Iva
				ht(Vencimiento) = _cotiza1_2000.PropertyNames.Vencimiento
				ht(Bodega) = _cotiza1_2000.PropertyNames.Bodega
				ht(Espera) = _cotiza1_2000.PropertyNames.Espera
				ht(FECHACREACION) = _cotiza1_2000.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _cotiza1_2000.PropertyNames.CLAVEUSUARIO
				ht(OBSERVACIONES) = _cotiza1_2000.PropertyNames.OBSERVACIONES
				ht(SITIOENT) = _cotiza1_2000.PropertyNames.SITIOENT
				ht(FORMAPAG) = _cotiza1_2000.PropertyNames.FORMAPAG
				ht(TIEMPOENT) = _cotiza1_2000.PropertyNames.TIEMPOENT
				ht(GARANTIA) = _cotiza1_2000.PropertyNames.GARANTIA
				ht(PERDIDAS) = _cotiza1_2000.PropertyNames.PERDIDAS
				ht(OTROS) = _cotiza1_2000.PropertyNames.OTROS
				ht(OBSERVACIONESA) = _cotiza1_2000.PropertyNames.OBSERVACIONESA
				ht(OBSERVACIONESB) = _cotiza1_2000.PropertyNames.OBSERVACIONESB
				ht(OBSERVACIONC) = _cotiza1_2000.PropertyNames.OBSERVACIONC
				' The map has 25 entries, one per column. A column added to ColumnNames without a
				' matching line here makes ToPropertyName return Nothing for it.
				ht(ZONA) = _cotiza1_2000.PropertyNames.ZONA

			End If
			
			' A key that is not in the map gives Nothing, not an error. A key of Nothing makes the
			' Hashtable throw ArgumentNullException.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' This map is separate from the ht in PropertyNames. Each class builds its own map on its
		''' own first call, and building one does not build the other.
		''' </summary>
		Shared Private ht As Hashtable = Nothing	
			
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' These must equal the public property names of this class exactly, since ToColumnName looks
	''' them up as case-sensitive keys.
	''' </summary>
	Public class PropertyNames
		
        ''' <summary>
        ''' Each value equals the Visual Basic property name, not the column name. For the first
        ''' twelve, the two names differ only in case.
        ''' </summary>
        Public Const Numero As String = "Numero"
        Public Const Mes As String = "Mes"
        Public Const Anulado As String = "Anulado"
        Public Const Fecha As String = "Fecha"
        Public Const Nit As String = "Nit"
        Public Const Vendedor As String = "Vendedor"
        Public Const Valor As String = "Valor"
        Public Const Descuento As String = "Descuento"
        Public Const Iva As String = "Iva"
        Public Const Vencimiento As String = "Vencimiento"
        Public Const Bodega As String = "Bodega"
        Public Const Espera As String = "Espera"
        Public Const FECHACREACION As String = "FECHACREACION"
        Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
        Public Const OBSERVACIONES As String = "OBSERVACIONES"
        Public Const SITIOENT As String = "SITIOENT"
        Public Const FORMAPAG As String = "FORMAPAG"
        Public Const TIEMPOENT As String = "TIEMPOENT"
        Public Const GARANTIA As String = "GARANTIA"
        Public Const PERDIDAS As String = "PERDIDAS"
        Public Const OTROS As String = "OTROS"
        Public Const OBSERVACIONESA As String = "OBSERVACIONESA"
        Public Const OBSERVACIONESB As String = "OBSERVACIONESB"
        Public Const OBSERVACIONC As String = "OBSERVACIONC"
        Public Const ZONA As String = "ZONA"

		''' <summary>
		''' This is the reverse of ColumnNames.ToPropertyName and follows the same rules: built
		''' once, case-sensitive keys, and Nothing for an unknown name. The first twelve entries
		''' change case, for example "Numero" to "numero"; from FECHACREACION on, the two names are
		''' identical.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				' Here the bare Numero is PropertyNames.Numero, "Numero", and it maps to
				' ColumnNames.Numero, "numero". So ToColumnName("Valor") gives "valor",
				' ToColumnName("ZONA") gives "ZONA", and ToColumnName("valor") gives Nothing.
				ht(Numero) = _cotiza1_2000.ColumnNames.Numero
				ht(Mes) = _cotiza1_2000.ColumnNames.Mes
				ht(Anulado) = _cotiza1_2000.ColumnNames.Anulado
				ht(Fecha) = _cotiza1_2000.ColumnNames.Fecha
				ht(Nit) = _cotiza1_2000.ColumnNames.Nit
				ht(Vendedor) = _cotiza1_2000.ColumnNames.Vendedor
				ht(Valor) = _cotiza1_2000.ColumnNames.Valor
				ht(Descuento) = _cotiza1_2000.ColumnNames.Descuento
				ht(Iva) = _cotiza1_2000.ColumnNames.Iva
				ht(Vencimiento) = _cotiza1_2000.ColumnNames.Vencimiento
				ht(Bodega) = _cotiza1_2000.ColumnNames.Bodega
				ht(Espera) = _cotiza1_2000.ColumnNames.Espera
				ht(FECHACREACION) = _cotiza1_2000.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _cotiza1_2000.ColumnNames.CLAVEUSUARIO
				ht(OBSERVACIONES) = _cotiza1_2000.ColumnNames.OBSERVACIONES
				ht(SITIOENT) = _cotiza1_2000.ColumnNames.SITIOENT
				ht(FORMAPAG) = _cotiza1_2000.ColumnNames.FORMAPAG
				ht(TIEMPOENT) = _cotiza1_2000.ColumnNames.TIEMPOENT
				ht(GARANTIA) = _cotiza1_2000.ColumnNames.GARANTIA
				ht(PERDIDAS) = _cotiza1_2000.ColumnNames.PERDIDAS
				ht(OTROS) = _cotiza1_2000.ColumnNames.OTROS
				ht(OBSERVACIONESA) = _cotiza1_2000.ColumnNames.OBSERVACIONESA
				ht(OBSERVACIONESB) = _cotiza1_2000.ColumnNames.OBSERVACIONESB
				ht(OBSERVACIONC) = _cotiza1_2000.ColumnNames.OBSERVACIONC
				ht(ZONA) = _cotiza1_2000.ColumnNames.ZONA

			End If
			
			' An unknown property name returns Nothing. A Nothing name throws from the Hashtable.
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' The map is kept in a Shared field, so every later call from any instance reuses it for
		''' the life of the process.
		''' </summary>
		Shared Private ht As Hashtable = Nothing	
			
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' These are the names of the s_ properties. No map in this class converts them to or from
	''' column names.
	''' </summary>
	Public class StringPropertyNames
		
        ''' <summary>
        ''' Each constant is the typed property's name with s_ added, such as "s_Numero" for Numero
        ''' and "s_ZONA" for ZONA.
        ''' </summary>
        Public Const Numero As String = "s_Numero"
        Public Const Mes As String = "s_Mes"
        Public Const Anulado As String = "s_Anulado"
        Public Const Fecha As String = "s_Fecha"
        Public Const Nit As String = "s_Nit"
        Public Const Vendedor As String = "s_Vendedor"
        Public Const Valor As String = "s_Valor"
        Public Const Descuento As String = "s_Descuento"
        Public Const Iva As String = "s_Iva"
        Public Const Vencimiento As String = "s_Vencimiento"
        Public Const Bodega As String = "s_Bodega"
        Public Const Espera As String = "s_Espera"
        Public Const FECHACREACION As String = "s_FECHACREACION"
        Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
        Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
        Public Const SITIOENT As String = "s_SITIOENT"
        Public Const FORMAPAG As String = "s_FORMAPAG"
        Public Const TIEMPOENT As String = "s_TIEMPOENT"
        Public Const GARANTIA As String = "s_GARANTIA"
        Public Const PERDIDAS As String = "s_PERDIDAS"
        Public Const OTROS As String = "s_OTROS"
        Public Const OBSERVACIONESA As String = "s_OBSERVACIONESA"
        Public Const OBSERVACIONESB As String = "s_OBSERVACIONESB"
        Public Const OBSERVACIONC As String = "s_OBSERVACIONC"
        Public Const ZONA As String = "s_ZONA"

	End Class
	#End Region		

	''' <summary>
	''' The command is built new on each call, and nothing from an earlier call is reused.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		' No connection or transaction is set on this command. The same holds for the update and
		' delete commands.
		Dim cmd As SqlCommand = new SqlCommand
		' With CommandType.StoredProcedure, CommandText is a procedure name rather than SQL text,
		' and SqlClient then binds the parameters by name.
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_cotiza1_2000Insert]" 
    
		' CreateParameters only fills cmd.Parameters, so calling it before or after setting
		' CommandText gives the same result.
		CreateParameters(cmd)
	
		' The SqlCommand is returned as IDbCommand, as the override signature requires.
		Return cmd

	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		' Like the insert command, this is built new on each call with its own parameter
		' instances.
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' The update command carries the same parameter list as insert, built by CreateParameters.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_cotiza1_2000Update]" 

		' Every read of Parameters yields a new object, so this call gives the update command 25
		' instances of its own, unrelated to the insert command's.
		CreateParameters(cmd)
		
		Return cmd
		
	End Function	
	
	''' <summary>
	''' Only numero is sent, so the delete procedure has to identify the row by numero alone.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_cotiza1_2000Delete]" 
		
		Dim p As SqlParameter
		' This reuses the same @Numero definition as load, insert and update, so the 12-character
		' limit applies here too.
		p = cmd.Parameters.Add(Parameters.Numero)
		' SourceColumn names the DataRow column that the value is read from when the command runs
		' for a row.
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current
		
		' Unlike insert and update, this command carries a single parameter and never calls
		' CreateParameters.
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Insert and update both send all 25 columns under these parameter names, so both procedures
	''' must declare every one of them. Adding a column means adding it here, in Parameters, in
	''' ColumnNames, in PropertyNames and in both procedures. SourceColumn ties each parameter to
	''' the DataRow column of that name when the command runs for a row.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		' p is reused for each column. SqlParameterCollection.Add returns the object it added, so
		' setting SourceColumn and SourceVersion on p changes the parameter inside cmd.
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' Only Current values are bound, and no Original version of numero is sent. The update
		' procedure therefore receives the new numero and never sees the old one, so changing
		' Numero on a loaded row sends the changed key.
		p.SourceVersion = DataRowVersion.Current

		' Every column follows the same three steps: add a fresh parameter, name its source
		' column, and select the Current row version.
		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Vendedor)
		p.SourceColumn = ColumnNames.Vendedor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descuento)
		p.SourceColumn = ColumnNames.Descuento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Iva)
		p.SourceColumn = ColumnNames.Iva
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Vencimiento)
		p.SourceColumn = ColumnNames.Vencimiento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Bodega)
		p.SourceColumn = ColumnNames.Bodega
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		' The twelve lower-case columns come first and the thirteen upper-case ones follow, in the
		' same order as ColumnNames. SqlClient matches parameters by name, so this order does not
		' affect binding.
		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SITIOENT)
		p.SourceColumn = ColumnNames.SITIOENT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FORMAPAG)
		p.SourceColumn = ColumnNames.FORMAPAG
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TIEMPOENT)
		p.SourceColumn = ColumnNames.TIEMPOENT
		p.SourceVersion = DataRowVersion.Current

		' GARANTIA goes through a Decimal parameter. Among the upper-case columns, it and
		' FECHACREACION are the only ones not sent as Char.
		p = cmd.Parameters.Add(Parameters.GARANTIA)
		p.SourceColumn = ColumnNames.GARANTIA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PERDIDAS)
		p.SourceColumn = ColumnNames.PERDIDAS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OTROS)
		p.SourceColumn = ColumnNames.OTROS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONESA)
		p.SourceColumn = ColumnNames.OBSERVACIONESA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONESB)
		p.SourceColumn = ColumnNames.OBSERVACIONESB
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONC)
		p.SourceColumn = ColumnNames.OBSERVACIONC
		p.SourceVersion = DataRowVersion.Current

		' ZONA is the 25th and last parameter. The insert and update procedures receive all 25
		' names, and a procedure parameter without a default that is absent from this list would
		' make SQL Server reject the call.
		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
End Class
