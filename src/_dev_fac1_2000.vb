' Maps rows of the dev_fac1_2000 table onto a dOOdads SqlClientEntity: typed properties read and
' write the current row by column name, and "s_" properties do the same through text, with an
' empty string standing for a database null. The Where and Aggregate clauses are created on first
' use and tied to the entity's Query. Their column properties build a parameter, register it with
' that Query and cache it, so a filter or aggregate is set once per column until the clause is
' reset or the data is flushed. Loads run through stored procedures whose names are built from
' SchemaStoredProcedure. Insert, update and delete commands bind each parameter to a source
' column, so the base class can push row changes back through them.
#Region "Namespaces"
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

''' <summary>
''' The class is MustInherit, so it is used only through a derived class. Every member below is
''' keyed by the column-name strings in ColumnNames, which must match the table and the result sets
''' of the stored procedures.
''' </summary>
Public MustInherit Class _dev_fac1_2000
	Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName are both set to the bare table name, so dynamic queries and
	''' column mapping refer to the same table unless a derived constructor changes one of them
	''' afterwards.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "dev_fac1_2000"
		Me.MappingName = "dev_fac1_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality-style filters for the entity's dynamic query. Each column property returns
    ''' one cached WhereParameter that is already registered with the entity's Query, so the caller
    ''' only has to set its value.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is kept, not its Query, so the Query is looked up again every time a
        ''' parameter is added.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

		''' <summary>
		''' One TearOffWhereParameter is created per clause and kept, because its properties hold no
		''' state of their own beyond the back reference to this clause.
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
		''' Unlike the cached properties on WhereClause, each getter here builds and registers a
		''' brand-new parameter on every access. Reading TearOff.Fecha twice therefore adds two
		''' conditions on fecha, which is how one column can carry both a lower and an upper bound.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' The column name "numero" is paired with a fresh @Numero Char(12) parameter
					' from Parameters. The operand starts as Equal, and the caller may change it
					' on the returned object.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' The parameter is added to the Query before the caller sees it, so it sits in
					' the Query's list even if the caller never sets a value on it.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Mes() As WhereParameter
				Get
					' Pairs "mes" with a Char(6) @Mes parameter. As with every tear-off getter, a
					' second read registers a second, independent condition.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					' Pairs "anulado" with an Int @Anulado parameter. The size of 0 has no effect
					' on a fixed-size integer type.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					' Pairs "fecha" with a DateTime @Fecha parameter. This is a typical column to
					' tear off twice, with two different operands, to express a date range.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nit() As WhereParameter
				Get
					' Pairs "nit" with a Char(20) @Nit parameter.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Vendedor() As WhereParameter
				Get
					' Pairs "vendedor" with a Char(4) @Vendedor parameter.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Vendedor, Parameters.Vendedor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Factura() As WhereParameter
				Get
					' Pairs "factura" with a Char(12) @Factura parameter, the same type and length
					' as @Numero.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Factura, Parameters.Factura, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					' Pairs "valor" with a Decimal @Valor parameter. No precision or scale is set
					' on it here.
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

			Public ReadOnly Property Codigoretencion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Codigoretencion, Parameters.Codigoretencion, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Retefuente() As WhereParameter
				Get
					' Pairs "retefuente" with a Decimal parameter, like valor, descuento, iva,
					' anticipoiva and retencionica.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Retefuente, Parameters.Retefuente, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Anticipoiva() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anticipoiva, Parameters.Anticipoiva, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Retencionica() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Retencionica, Parameters.Retencionica, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					' Pairs the upper-case column "FECHACREACION" with a DateTime parameter. The
					' column name is kept in upper case to match ColumnNames exactly.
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

			Public ReadOnly Property TRASLADO_PYG() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
				Get
					' NUM_DOC_ESPERA is the only column whose parameter is VarChar (length 12)
					' rather than Char.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ZONA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nocartera() As WhereParameter
				Get
					' Pairs "nocartera" with an Int @Nocartera parameter. It is the last of the
					' twenty-two tear-off getters, one for each column in ColumnNames.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nocartera, Parameters.Nocartera, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Back reference used to reach the private _entity of the enclosing WhereClause. A
			''' nested class may read its container's private members.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' The first read goes through TearOff, which registers the parameter, and the result is
		''' stored in _Numero_W. Later reads return that same object without adding anything, so
		''' Where.Numero read twice still yields one condition.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				' The Nothing check is the only guard against double registration. After
				' WhereClauseReset clears the field, the next read registers a fresh parameter.
				If _Numero_W Is Nothing Then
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

		''' <summary>
		''' Caches the single Nit condition in the same way. Use TearOff.Nit instead when a second,
		''' independent condition on nit is needed.
		''' </summary>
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

		Public ReadOnly Property Factura() As WhereParameter 
			Get
				If _Factura_W Is Nothing Then
					_Factura_W = TearOff.Factura
				End If
				Return _Factura_W
			End Get
		End Property

		''' <summary>
		''' Caches the Valor condition. Changing its operand or value later changes the parameter
		''' that is already in the Query, because the same object is returned.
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

		Public ReadOnly Property Codigoretencion() As WhereParameter 
			Get
				If _Codigoretencion_W Is Nothing Then
					_Codigoretencion_W = TearOff.Codigoretencion
				End If
				Return _Codigoretencion_W
			End Get
		End Property

		Public ReadOnly Property Retefuente() As WhereParameter 
			Get
				If _Retefuente_W Is Nothing Then
					_Retefuente_W = TearOff.Retefuente
				End If
				Return _Retefuente_W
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

		Public ReadOnly Property Anticipoiva() As WhereParameter 
			Get
				If _Anticipoiva_W Is Nothing Then
					_Anticipoiva_W = TearOff.Anticipoiva
				End If
				Return _Anticipoiva_W
			End Get
		End Property

		Public ReadOnly Property Retencionica() As WhereParameter 
			Get
				If _Retencionica_W Is Nothing Then
					_Retencionica_W = TearOff.Retencionica
				End If
				Return _Retencionica_W
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() As WhereParameter 
			Get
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

		Public ReadOnly Property TRASLADO_PYG() As WhereParameter 
			Get
				If _TRASLADO_PYG_W Is Nothing Then
					_TRASLADO_PYG_W = TearOff.TRASLADO_PYG
				End If
				Return _TRASLADO_PYG_W
			End Get
		End Property

		Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter 
			Get
				If _NUM_DOC_ESPERA_W Is Nothing Then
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

		Public ReadOnly Property Nocartera() As WhereParameter 
			Get
				If _Nocartera_W Is Nothing Then
					_Nocartera_W = TearOff.Nocartera
				End If
				Return _Nocartera_W
			End Get
		End Property

		''' <summary>
		''' Each of these fields stays Nothing until its property is first read. Together they
		''' record which columns already have a registered where parameter from this clause.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Vendedor_W As WhereParameter = Nothing
		Private _Factura_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Descuento_W As WhereParameter = Nothing
		Private _Codigoretencion_W As WhereParameter = Nothing
		Private _Retefuente_W As WhereParameter = Nothing
		Private _Iva_W As WhereParameter = Nothing
		Private _Bodega_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Anticipoiva_W As WhereParameter = Nothing
		Private _Retencionica_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _Nocartera_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached parameter and then flushes the Query's where parameters. Both steps
		''' are needed. Flushing alone would leave the properties returning objects the Query no
		''' longer holds. Clearing alone would leave the old conditions registered while new reads
		''' add more.
		''' </summary>
		Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Vendedor_W = Nothing
		_Factura_W = Nothing
		_Valor_W = Nothing
		_Descuento_W = Nothing
		_Codigoretencion_W = Nothing
		_Retefuente_W = Nothing
		_Iva_W = Nothing
		_Bodega_W = Nothing
		_Espera_W = Nothing
		_Anticipoiva_W = Nothing
		_Retencionica_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
		_Nocartera_W = Nothing
			' Runs last, after all twenty-two fields are cleared, so a new condition can only be
			' registered through a later property read.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives every parameter made through this clause and its
		''' tear-off object.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' Created lazily by TearOff and reused for the life of this clause.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
    End Class	

    ''' <summary>
    ''' One WhereClause exists per entity until FlushData discards it. Callers therefore share the
    ''' same cached conditions across every use of Where.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            ' Passing Me hands the clause this entity, so all filters built through it land in
            ' this entity's Query.
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

	''' <summary>
	''' Set back to Nothing by FlushData, which makes the next Where read start with an empty cache.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates. Each column property returns one cached
    ''' AggregateParameter already added to the entity's Query, and AggregateClauseReset discards
    ''' them.
    ''' </summary>
    Public Class AggregateClause

        ''' <summary>
        ''' Holds the entity rather than its Query, as WhereClause does.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

		''' <summary>
		''' Created once per clause and reused. The tear-off object keeps only a back reference.
		''' </summary>
		Public ReadOnly Property TearOff() As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffAggregateParameter(Me)
				End If
				Return _tearOff
			End Get
		End Property

	#Region "AggregateParameter TearOff's"
	''' <summary>
	''' Each getter builds and registers a new AggregateParameter on every access, with no operand.
	''' Reading TearOff.Valor twice adds two aggregates over valor, which lets the same column be
	''' aggregated in two ways in one query.
	''' </summary>
	Public Class TearOffAggregateParameter

		Public Sub New(ByVal clause As AggregateClause)
			Me._clause = clause
		End Sub
	
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				' Uses the same column name and parameter definition as the where tear-off, here
				' for an aggregate on "numero". The caller configures the returned object.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
				' Added to the Query before it is returned, so it is registered even if the caller
				' never configures it.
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

		Public ReadOnly Property Factura() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Factura, Parameters.Factura)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Valor() As AggregateParameter
			Get
				' An aggregate over the Decimal column "valor". Each read of this tear-off
				' property adds another one.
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

		Public ReadOnly Property Codigoretencion() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Codigoretencion, Parameters.Codigoretencion)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Retefuente() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Retefuente, Parameters.Retefuente)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Iva() As AggregateParameter
			Get
				' An aggregate over the Decimal column "iva".
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Iva, Parameters.Iva)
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

		Public ReadOnly Property Anticipoiva() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anticipoiva, Parameters.Anticipoiva)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Retencionica() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Retencionica, Parameters.Retencionica)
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
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property TRASLADO_PYG() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter
			Get
				' An aggregate over "NUM_DOC_ESPERA", whose parameter definition is VarChar(12).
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

		Public ReadOnly Property Nocartera() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nocartera, Parameters.Nocartera)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


		''' <summary>
		''' Back reference used to reach the private _entity of the enclosing AggregateClause.
		''' </summary>
		Private _clause as AggregateClause
	End Class
	#End Region	

		''' <summary>
		''' Registers through TearOff on the first read only, then returns the cached parameter.
		''' Repeated reads of Aggregate.Numero never add a second aggregate.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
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

		Public ReadOnly Property Factura() As AggregateParameter 
			Get
				If _Factura_W Is Nothing Then
					_Factura_W = TearOff.Factura
				End If
				Return _Factura_W
			End Get
		End Property

		''' <summary>
		''' Caches the single Valor aggregate. Use TearOff.Valor for a second aggregate on the same
		''' column.
		''' </summary>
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

		Public ReadOnly Property Codigoretencion() As AggregateParameter 
			Get
				If _Codigoretencion_W Is Nothing Then
					_Codigoretencion_W = TearOff.Codigoretencion
				End If
				Return _Codigoretencion_W
			End Get
		End Property

		Public ReadOnly Property Retefuente() As AggregateParameter 
			Get
				If _Retefuente_W Is Nothing Then
					_Retefuente_W = TearOff.Retefuente
				End If
				Return _Retefuente_W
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

		Public ReadOnly Property Anticipoiva() As AggregateParameter 
			Get
				If _Anticipoiva_W Is Nothing Then
					_Anticipoiva_W = TearOff.Anticipoiva
				End If
				Return _Anticipoiva_W
			End Get
		End Property

		Public ReadOnly Property Retencionica() As AggregateParameter 
			Get
				If _Retencionica_W Is Nothing Then
					_Retencionica_W = TearOff.Retencionica
				End If
				Return _Retencionica_W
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

		Public ReadOnly Property Nocartera() As AggregateParameter 
			Get
				If _Nocartera_W Is Nothing Then
					_Nocartera_W = TearOff.Nocartera
				End If
				Return _Nocartera_W
			End Get
		End Property

		''' <summary>
		''' Each field stays Nothing until its column's aggregate is first requested through this
		''' clause, and is cleared by AggregateClauseReset.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Vendedor_W As AggregateParameter = Nothing
		Private _Factura_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Descuento_W As AggregateParameter = Nothing
		Private _Codigoretencion_W As AggregateParameter = Nothing
		Private _Retefuente_W As AggregateParameter = Nothing
		Private _Iva_W As AggregateParameter = Nothing
		Private _Bodega_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Anticipoiva_W As AggregateParameter = Nothing
		Private _Retencionica_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _Nocartera_W As AggregateParameter = Nothing

		''' <summary>
		''' Drops all cached aggregates and then flushes them from the Query, for the same reason as
		''' in WhereClauseReset. Doing only one of the two steps would leave the cache and the Query
		''' out of step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Vendedor_W = Nothing
		_Factura_W = Nothing
		_Valor_W = Nothing
		_Descuento_W = Nothing
		_Codigoretencion_W = Nothing
		_Retefuente_W = Nothing
		_Iva_W = Nothing
		_Bodega_W = Nothing
		_Espera_W = Nothing
		_Anticipoiva_W = Nothing
		_Retencionica_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
		_Nocartera_W = Nothing
			' Runs after the fields are cleared. The where parameters are not touched by this
			' reset.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	

    ''' <summary>
    ''' One AggregateClause per entity, shared by all callers until FlushData sets the field back to
    ''' Nothing.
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
	''' Reset by FlushData so that later aggregates start from an empty cache.
	''' </summary>
	Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Only delegates to the base class. It gives derived classes an overridable point around
	''' adding a row.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
	
	''' <summary>
	''' Discards both clause objects before the base flush, so later Where and Aggregate reads build
	''' new clauses whose caches hold no parameters from before the flush.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		' The base flush runs after the clause references are dropped. What it clears in the Query
		' is decided by the base class.
		MyBase.FlushData()
	End Sub
		
	''' <summary>
	''' Loads every row through the LoadAll stored procedure and returns whatever LoadFromSql
	''' reports.
	''' </summary>
	Public Function LoadAll() As Boolean
	
    	' No parameters are passed. The procedure is called with its name only.
    	Dim parameters As ListDictionary = Nothing
    	
        ' The procedure name is the SchemaStoredProcedure prefix followed by the fixed name, all
        ' wrapped in one pair of square brackets.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_dev_fac1_2000LoadAll]", parameters, CommandType.StoredProcedure)
        
    End Function

	''' <summary>
	''' Loads by the "numero" key through the LoadByPrimaryKey procedure. The method is Overridable,
	''' so a derived class can change how the key is looked up.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The dictionary key is a fresh @Numero Char(12) SqlParameter and the value is the string
		' passed in.
		parameters.Add(_dev_fac1_2000.Parameters.Numero, Numero)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_dev_fac1_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property returns a new SqlParameter on each read. The same parameter object is
	''' therefore never added to two commands, which a SqlParameterCollection would reject.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Numero is Char of length 12. A SQL Server char column is fixed-length, so stored
				' values come back padded with spaces to 12 characters.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' The size of 0 on Int, DateTime and Decimal parameters has no effect, since these
				' are fixed-size types.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Vendedor As SqlParameter
			Get
				Return New SqlParameter("@Vendedor", SqlDbType.Char, 4)
			End Get
		End Property
		
		Public Shared ReadOnly Property Factura As SqlParameter
			Get
				Return New SqlParameter("@Factura", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' The Decimal parameters are created with type and name only. Precision and scale
				' are left at their defaults here.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descuento As SqlParameter
			Get
				Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Codigoretencion As SqlParameter
			Get
				Return New SqlParameter("@Codigoretencion", SqlDbType.Char, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Retefuente As SqlParameter
			Get
				Return New SqlParameter("@Retefuente", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Iva As SqlParameter
			Get
				Return New SqlParameter("@Iva", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Bodega As SqlParameter
			Get
				Return New SqlParameter("@Bodega", SqlDbType.Char, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anticipoiva As SqlParameter
			Get
				Return New SqlParameter("@Anticipoiva", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Retencionica As SqlParameter
			Get
				Return New SqlParameter("@Retencionica", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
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
				Return New SqlParameter("@TRASLADO_PYG", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				' The only VarChar parameter in this class. Values of this column are not padded
				' the way the Char columns are.
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nocartera As SqlParameter
			Get
				Return New SqlParameter("@Nocartera", SqlDbType.Int, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names as they appear in the table and in the procedures' result sets. Most
	''' are lower case, while FECHACREACION, CLAVEUSUARIO, TRASLADO_PYG, NUM_DOC_ESPERA and ZONA are
	''' upper case.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Mes As String = "mes"
		Public Const Anulado As String = "anulado"
		Public Const Fecha As String = "fecha"
		Public Const Nit As String = "nit"
		Public Const Vendedor As String = "vendedor"
		Public Const Factura As String = "factura"
		Public Const Valor As String = "valor"
		Public Const Descuento As String = "descuento"
		Public Const Codigoretencion As String = "codigoretencion"
		Public Const Retefuente As String = "retefuente"
		Public Const Iva As String = "iva"
		Public Const Bodega As String = "bodega"
		Public Const Espera As String = "espera"
		Public Const Anticipoiva As String = "anticipoiva"
		Public Const Retencionica As String = "retencionica"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const Nocartera As String = "nocartera"


		''' <summary>
		''' Maps a column name to its property name. For example, "nit" gives "Nit" and
		''' "anticipoiva" gives "Anticipoiva". An unknown name gives Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The shared table is built on the first call and reused by later calls.
			If ht Is Nothing Then
			
			    ht = new Hashtable
			
				ht(Numero) = _dev_fac1_2000.PropertyNames.Numero
				ht(Mes) = _dev_fac1_2000.PropertyNames.Mes
				ht(Anulado) = _dev_fac1_2000.PropertyNames.Anulado
				ht(Fecha) = _dev_fac1_2000.PropertyNames.Fecha
				ht(Nit) = _dev_fac1_2000.PropertyNames.Nit
				ht(Vendedor) = _dev_fac1_2000.PropertyNames.Vendedor
				ht(Factura) = _dev_fac1_2000.PropertyNames.Factura
				ht(Valor) = _dev_fac1_2000.PropertyNames.Valor
				ht(Descuento) = _dev_fac1_2000.PropertyNames.Descuento
				ht(Codigoretencion) = _dev_fac1_2000.PropertyNames.Codigoretencion
				ht(Retefuente) = _dev_fac1_2000.PropertyNames.Retefuente
				ht(Iva) = _dev_fac1_2000.PropertyNames.Iva
				ht(Bodega) = _dev_fac1_2000.PropertyNames.Bodega
				ht(Espera) = _dev_fac1_2000.PropertyNames.Espera
				ht(Anticipoiva) = _dev_fac1_2000.PropertyNames.Anticipoiva
				ht(Retencionica) = _dev_fac1_2000.PropertyNames.Retencionica
				ht(FECHACREACION) = _dev_fac1_2000.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _dev_fac1_2000.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _dev_fac1_2000.PropertyNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _dev_fac1_2000.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _dev_fac1_2000.PropertyNames.ZONA
				ht(Nocartera) = _dev_fac1_2000.PropertyNames.Nocartera

			End If
			
			' Hashtable keys are case-sensitive by default, so "Nit" (the property spelling) finds
			' nothing here. The missing entry comes back as Nothing, and CType passes that through
			' as a Nothing string.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by all instances, and filled once by ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region		
	
	#Region "PropertyNames"
	''' <summary>
	''' Names of the typed properties, which differ from the column names only in letter case. For
	''' example, "numero" becomes "Numero".
	''' </summary>
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Mes As String = "Mes"
		Public Const Anulado As String = "Anulado"
		Public Const Fecha As String = "Fecha"
		Public Const Nit As String = "Nit"
		Public Const Vendedor As String = "Vendedor"
		Public Const Factura As String = "Factura"
		Public Const Valor As String = "Valor"
		Public Const Descuento As String = "Descuento"
		Public Const Codigoretencion As String = "Codigoretencion"
		Public Const Retefuente As String = "Retefuente"
		Public Const Iva As String = "Iva"
		Public Const Bodega As String = "Bodega"
		Public Const Espera As String = "Espera"
		Public Const Anticipoiva As String = "Anticipoiva"
		Public Const Retencionica As String = "Retencionica"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const Nocartera As String = "Nocartera"


		''' <summary>
		''' The reverse of ToPropertyName. "Retencionica" gives "retencionica", "ZONA" gives "ZONA"
		''' unchanged, and an unrecognised name gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
			    ht = new Hashtable
			
				ht(Numero) = _dev_fac1_2000.ColumnNames.Numero
				ht(Mes) = _dev_fac1_2000.ColumnNames.Mes
				ht(Anulado) = _dev_fac1_2000.ColumnNames.Anulado
				ht(Fecha) = _dev_fac1_2000.ColumnNames.Fecha
				ht(Nit) = _dev_fac1_2000.ColumnNames.Nit
				ht(Vendedor) = _dev_fac1_2000.ColumnNames.Vendedor
				ht(Factura) = _dev_fac1_2000.ColumnNames.Factura
				ht(Valor) = _dev_fac1_2000.ColumnNames.Valor
				ht(Descuento) = _dev_fac1_2000.ColumnNames.Descuento
				ht(Codigoretencion) = _dev_fac1_2000.ColumnNames.Codigoretencion
				ht(Retefuente) = _dev_fac1_2000.ColumnNames.Retefuente
				ht(Iva) = _dev_fac1_2000.ColumnNames.Iva
				ht(Bodega) = _dev_fac1_2000.ColumnNames.Bodega
				ht(Espera) = _dev_fac1_2000.ColumnNames.Espera
				ht(Anticipoiva) = _dev_fac1_2000.ColumnNames.Anticipoiva
				ht(Retencionica) = _dev_fac1_2000.ColumnNames.Retencionica
				ht(FECHACREACION) = _dev_fac1_2000.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _dev_fac1_2000.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _dev_fac1_2000.ColumnNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _dev_fac1_2000.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _dev_fac1_2000.ColumnNames.ZONA
				ht(Nocartera) = _dev_fac1_2000.ColumnNames.Nocartera

			End If
			
			' Lookup is case-sensitive, so "numero" finds nothing here even though it is a valid
			' column name.
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' A separate shared table from the one in ColumnNames, built lazily on the first
		''' ToColumnName call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region		
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the "s_" string properties, formed by adding "s_" in front of each typed property
	''' name.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Mes As String = "s_Mes"
		Public Const Anulado As String = "s_Anulado"
		Public Const Fecha As String = "s_Fecha"
		Public Const Nit As String = "s_Nit"
		Public Const Vendedor As String = "s_Vendedor"
		Public Const Factura As String = "s_Factura"
		Public Const Valor As String = "s_Valor"
		Public Const Descuento As String = "s_Descuento"
		Public Const Codigoretencion As String = "s_Codigoretencion"
		Public Const Retefuente As String = "s_Retefuente"
		Public Const Iva As String = "s_Iva"
		Public Const Bodega As String = "s_Bodega"
		Public Const Espera As String = "s_Espera"
		Public Const Anticipoiva As String = "s_Anticipoiva"
		Public Const Retencionica As String = "s_Retencionica"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"
		Public Const Nocartera As String = "s_Nocartera"

	End Class
	#End Region		

	''' <summary>
	''' Builds the insert command that the base class runs for new rows. It calls the Insert
	''' procedure with one parameter per column.
	''' </summary>
	Protected Overrides Function GetInsertCommand() as IDbCommand

		Dim cmd as SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		' The name is assembled the same way as in LoadAll, with the schema prefix inside the
		' brackets.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_dev_fac1_2000Insert]"
		
		' Insert and update share CreateParameters, so both send all twenty-two columns from the
		' row's current values.
		CreateParameters(cmd)
	
		Return cmd
	
	End Function
	
	''' <summary>
	''' Builds the update command with the same full column list as insert, against the Update
	''' procedure.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd as SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_dev_fac1_2000Update]"
		
		' Every column, key included, is taken from the current row version. A changed numero is
		' therefore sent as the new value.
		CreateParameters(cmd)
		
		Return cmd
	
	End Function
	
	''' <summary>
	''' The delete command passes only the key column, numero, to the Delete procedure.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd as SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_dev_fac1_2000Delete]"
		
		Dim p As SqlParameter
		' Adds a fresh @Numero parameter and binds it to the "numero" column of the row being
		' deleted.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' Reads the key from the current version of the row.
		p.SourceVersion = DataRowVersion.Current


    	Return cmd
    	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column to the command and binds each to its source column. The row
	''' being saved then supplies every value.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Each parameter is named after its column, so the stored procedure receives it by name.
		' The order of the Add calls does not matter for a stored-procedure call.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' Current row values are sent. A column left null in the row is sent as a database null.
		p.SourceVersion = DataRowVersion.Current
	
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
	
		p = cmd.Parameters.Add(Parameters.Factura)
		p.SourceColumn = ColumnNames.Factura
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.Descuento)
		p.SourceColumn = ColumnNames.Descuento
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.Codigoretencion)
		p.SourceColumn = ColumnNames.Codigoretencion
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.Retefuente)
		p.SourceColumn = ColumnNames.Retefuente
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.Iva)
		p.SourceColumn = ColumnNames.Iva
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.Bodega)
		p.SourceColumn = ColumnNames.Bodega
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.Anticipoiva)
		p.SourceColumn = ColumnNames.Anticipoiva
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.Retencionica)
		p.SourceColumn = ColumnNames.Retencionica
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.TRASLADO_PYG)
		p.SourceColumn = ColumnNames.TRASLADO_PYG
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current
	
		p = cmd.Parameters.Add(Parameters.Nocartera)
		p.SourceColumn = ColumnNames.Nocartera
		p.SourceVersion = DataRowVersion.Current
	
	End Sub	
	
	#Region "String Property Names"
		
			#Region "String Property Numero"
			''' <summary>
			''' Maps to dev_fac1_2000.numero
			''' </summary>			
			Public Overridable Property s_Numero() As String
				Get
					' A null column reads as an empty string here, so callers can't tell a null
					' from a value that formats to nothing without calling IsColumnNull
					' themselves.
					If Me.IsColumnNull(ColumnNames.Numero) Then
						Return String.Empty
					Else
						Return Me.GetStringAsString(ColumnNames.Numero)
					End If
				End Get
				Set(ByVal Value As String)
				  ' VB's = treats a Nothing string as equal to String.Empty, so assigning either
				  ' one stores a database null. A string of spaces is not empty, so it is stored
				  ' as given.
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Numero)
					Else
						' SetStringAsString converts the text, and the result is assigned through
						' the Overridable Numero property. An override of Numero in a derived
						' class therefore also sees writes made through s_Numero.
						Me.Numero = Me.SetStringAsString(ColumnNames.Numero, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Mes"
			''' <summary>
			''' Maps to dev_fac1_2000.mes
			''' </summary>			
			Public Overridable Property s_Mes() As String
				Get
					If Me.IsColumnNull(ColumnNames.Mes) Then
						Return String.Empty
					Else
						Return Me.GetStringAsString(ColumnNames.Mes)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Mes)
					Else
						Me.Mes = Me.SetStringAsString(ColumnNames.Mes, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Anulado"
			''' <summary>
			''' Maps to dev_fac1_2000.anulado
			''' </summary>			
			Public Overridable Property s_Anulado() As String
				Get
					If Me.IsColumnNull(ColumnNames.Anulado) Then
						Return String.Empty
					Else
						' Integer columns are turned into text by GetIntegerAsString. A null still
						' reads as an empty string, never as "0".
						Return Me.GetIntegerAsString(ColumnNames.Anulado)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Anulado)
					Else
						' The text is converted by SetIntegerAsString before it reaches the typed
						' Anulado property. How unparsable text is handled is decided there.
						Me.Anulado = Me.SetIntegerAsString(ColumnNames.Anulado, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Fecha"
			''' <summary>
			''' Maps to dev_fac1_2000.fecha
			''' </summary>			
			Public Overridable Property s_Fecha() As String
				Get
					If Me.IsColumnNull(ColumnNames.Fecha) Then
						Return String.Empty
					Else
						' DateTime columns are formatted to text by GetDateTimeAsString. The
						' format is decided by that base method.
						Return Me.GetDateTimeAsString(ColumnNames.Fecha)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Fecha)
					Else
						' Converts the text with SetDateTimeAsString and writes it through the
						' typed Fecha property.
						Me.Fecha = Me.SetDateTimeAsString(ColumnNames.Fecha, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Nit"
			''' <summary>
			''' Maps to dev_fac1_2000.nit
			''' </summary>			
			Public Overridable Property s_Nit() As String
				Get
					If Me.IsColumnNull(ColumnNames.Nit) Then
						Return String.Empty
					Else
						Return Me.GetStringAsString(ColumnNames.Nit)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Nit)
					Else
						Me.Nit = Me.SetStringAsString(ColumnNames.Nit, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Vendedor"
			''' <summary>
			''' Maps to dev_fac1_2000.vendedor
			''' </summary>			
			Public Overridable Property s_Vendedor() As String
				Get
					If Me.IsColumnNull(ColumnNames.Vendedor) Then
						Return String.Empty
					Else
						Return Me.GetStringAsString(ColumnNames.Vendedor)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Vendedor)
					Else
						Me.Vendedor = Me.SetStringAsString(ColumnNames.Vendedor, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Factura"
			''' <summary>
			''' Maps to dev_fac1_2000.factura
			''' </summary>			
			Public Overridable Property s_Factura() As String
				Get
					If Me.IsColumnNull(ColumnNames.Factura) Then
						Return String.Empty
					Else
						Return Me.GetStringAsString(ColumnNames.Factura)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Factura)
					Else
						Me.Factura = Me.SetStringAsString(ColumnNames.Factura, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Valor"
			''' <summary>
			''' Maps to dev_fac1_2000.valor
			''' </summary>			
			Public Overridable Property s_Valor() As String
				Get
					If Me.IsColumnNull(ColumnNames.Valor) Then
						Return String.Empty
					Else
						' Decimal columns are turned into text by GetDecimalAsString, with the
						' same empty-string-for-null rule.
						Return Me.GetDecimalAsString(ColumnNames.Valor)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Valor)
					Else
						' An empty string stores a null. Any other text goes through
						' SetDecimalAsString and then the typed Valor property.
						Me.Valor = Me.SetDecimalAsString(ColumnNames.Valor, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Descuento"
			''' <summary>
			''' Maps to dev_fac1_2000.descuento
			''' </summary>			
			Public Overridable Property s_Descuento() As String
				Get
					If Me.IsColumnNull(ColumnNames.Descuento) Then
						Return String.Empty
					Else
						Return Me.GetDecimalAsString(ColumnNames.Descuento)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Descuento)
					Else
						Me.Descuento = Me.SetDecimalAsString(ColumnNames.Descuento, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Codigoretencion"
			''' <summary>
			''' Maps to dev_fac1_2000.codigoretencion
			''' </summary>			
			Public Overridable Property s_Codigoretencion() As String
				Get
					If Me.IsColumnNull(ColumnNames.Codigoretencion) Then
						Return String.Empty
					Else
						Return Me.GetStringAsString(ColumnNames.Codigoretencion)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Codigoretencion)
					Else
						Me.Codigoretencion = Me.SetStringAsString(ColumnNames.Codigoretencion, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Retefuente"
			''' <summary>
			''' Maps to dev_fac1_2000.retefuente
			''' </summary>			
			Public Overridable Property s_Retefuente() As String
				Get
					If Me.IsColumnNull(ColumnNames.Retefuente) Then
						Return String.Empty
					Else
						Return Me.GetDecimalAsString(ColumnNames.Retefuente)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Retefuente)
					Else
						' The same decimal path as valor, applied to the retefuente column.
						Me.Retefuente = Me.SetDecimalAsString(ColumnNames.Retefuente, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Iva"
			''' <summary>
			''' Maps to dev_fac1_2000.iva
			''' </summary>			
			Public Overridable Property s_Iva() As String
				Get
					If Me.IsColumnNull(ColumnNames.Iva) Then
						Return String.Empty
					Else
						Return Me.GetDecimalAsString(ColumnNames.Iva)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Iva)
					Else
						Me.Iva = Me.SetDecimalAsString(ColumnNames.Iva, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Bodega"
			''' <summary>
			''' Maps to dev_fac1_2000.bodega
			''' </summary>			
			Public Overridable Property s_Bodega() As String
				Get
					If Me.IsColumnNull(ColumnNames.Bodega) Then
						Return String.Empty
					Else
						Return Me.GetStringAsString(ColumnNames.Bodega)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Bodega)
					Else
						Me.Bodega = Me.SetStringAsString(ColumnNames.Bodega, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Espera"
			''' <summary>
			''' Maps to dev_fac1_2000.espera
			''' </summary>			
			Public Overridable Property s_Espera() As String
				Get
					If Me.IsColumnNull(ColumnNames.Espera) Then
						Return String.Empty
					Else
						Return Me.GetIntegerAsString(ColumnNames.Espera)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Espera)
					Else
						Me.Espera = Me.SetIntegerAsString(ColumnNames.Espera, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Anticipoiva"
			''' <summary>
			''' Maps to dev_fac1_2000.anticipoiva
			''' </summary>			
			Public Overridable Property s_Anticipoiva() As String
				Get
					If Me.IsColumnNull(ColumnNames.Anticipoiva) Then
						Return String.Empty
					Else
						Return Me.GetDecimalAsString(ColumnNames.Anticipoiva)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Anticipoiva)
					Else
						Me.Anticipoiva = Me.SetDecimalAsString(ColumnNames.Anticipoiva, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Retencionica"
			''' <summary>
			''' Maps to dev_fac1_2000.retencionica
			''' </summary>			
			Public Overridable Property s_Retencionica() As String
				Get
					If Me.IsColumnNull(ColumnNames.Retencionica) Then
						Return String.Empty
					Else
						Return Me.GetDecimalAsString(ColumnNames.Retencionica)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Retencionica)
					Else
						Me.Retencionica = Me.SetDecimalAsString(ColumnNames.Retencionica, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property FECHACREACION"
			''' <summary>
			''' Maps to dev_fac1_2000.FECHACREACION
			''' </summary>			
			Public Overridable Property s_FECHACREACION() As String
				Get
					If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
						Return String.Empty
					Else
						Return Me.GetDateTimeAsString(ColumnNames.FECHACREACION)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.FECHACREACION)
					Else
						' FECHACREACION follows the DateTime path, converted by
						' SetDateTimeAsString.
						Me.FECHACREACION = Me.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property CLAVEUSUARIO"
			''' <summary>
			''' Maps to dev_fac1_2000.CLAVEUSUARIO
			''' </summary>			
			Public Overridable Property s_CLAVEUSUARIO() As String
				Get
					If Me.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
						Return String.Empty
					Else
						Return Me.GetStringAsString(ColumnNames.CLAVEUSUARIO)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
					Else
						Me.CLAVEUSUARIO = Me.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property TRASLADO_PYG"
			''' <summary>
			''' Maps to dev_fac1_2000.TRASLADO_PYG
			''' </summary>			
			Public Overridable Property s_TRASLADO_PYG() As String
				Get
					If Me.IsColumnNull(ColumnNames.TRASLADO_PYG) Then
						Return String.Empty
					Else
						Return Me.GetIntegerAsString(ColumnNames.TRASLADO_PYG)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
					Else
						Me.TRASLADO_PYG = Me.SetIntegerAsString(ColumnNames.TRASLADO_PYG, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property NUM_DOC_ESPERA"
			''' <summary>
			''' Maps to dev_fac1_2000.NUM_DOC_ESPERA
			''' </summary>			
			Public Overridable Property s_NUM_DOC_ESPERA() As String
				Get
					If Me.IsColumnNull(ColumnNames.NUM_DOC_ESPERA) Then
						Return String.Empty
					Else
						' NUM_DOC_ESPERA is VarChar, so unlike the Char columns its text comes
						' back unpadded.
						Return Me.GetStringAsString(ColumnNames.NUM_DOC_ESPERA)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
					Else
						Me.NUM_DOC_ESPERA = Me.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property ZONA"
			''' <summary>
			''' Maps to dev_fac1_2000.ZONA
			''' </summary>			
			Public Overridable Property s_ZONA() As String
				Get
					If Me.IsColumnNull(ColumnNames.ZONA) Then
						Return String.Empty
					Else
						Return Me.GetStringAsString(ColumnNames.ZONA)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.ZONA)
					Else
						Me.ZONA = Me.SetStringAsString(ColumnNames.ZONA, Value)
					End If
				End Set
			End Property
			#End Region
				
			#Region "String Property Nocartera"
			''' <summary>
			''' Maps to dev_fac1_2000.nocartera
			''' </summary>			
			Public Overridable Property s_Nocartera() As String
				Get
					If Me.IsColumnNull(ColumnNames.Nocartera) Then
						Return String.Empty
					Else
						Return Me.GetIntegerAsString(ColumnNames.Nocartera)
					End If
				End Get
				Set(ByVal Value As String)
				  If String.Empty = Value Then 
						Me.SetColumnNull(ColumnNames.Nocartera)
					Else
						' The last "s_" setter. Non-empty text is converted by SetIntegerAsString
						' and assigned through the typed Nocartera property.
						Me.Nocartera = Me.SetIntegerAsString(ColumnNames.Nocartera, Value)
					End If
				End Set
			End Property
			#End Region
				
	#End Region	

	#Region "Properties" 
		''' <summary>
		''' Reads and writes "numero" directly as a String. Unlike s_Numero, there is no null check
		''' before the read. A Char(12) value comes back padded to 12 characters.
		''' </summary>
		Public Overridable Property Numero() As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable Property Mes() As String
			Get
				Return MyBase.GetString(ColumnNames.Mes)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Mes, Value)
			End Set
		End Property

		''' <summary>
		''' Integer view of "anulado". To store a null, use s_Anulado with an empty string, or
		''' SetColumnNull.
		''' </summary>
		Public Overridable Property Anulado() As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime view of "fecha". A null column needs the s_Fecha route, since a DateTime value
		''' can't hold Nothing as a null.
		''' </summary>
		Public Overridable Property Fecha() As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Nit() As String
			Get
				Return MyBase.GetString(ColumnNames.Nit)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Nit, Value)
			End Set
		End Property

		Public Overridable Property Vendedor() As String
			Get
				Return MyBase.GetString(ColumnNames.Vendedor)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Vendedor, Value)
			End Set
		End Property

		Public Overridable Property Factura() As String
			Get
				Return MyBase.GetString(ColumnNames.Factura)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Factura, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal view of "valor", read and written through the base class by column name.
		''' </summary>
		Public Overridable Property Valor() As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property Descuento() As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Descuento)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Descuento, Value)
			End Set
		End Property

		Public Overridable Property Codigoretencion() As String
			Get
				Return MyBase.GetString(ColumnNames.Codigoretencion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Codigoretencion, Value)
			End Set
		End Property

		Public Overridable Property Retefuente() As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Retefuente)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Retefuente, Value)
			End Set
		End Property

		Public Overridable Property Iva() As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Iva)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Iva, Value)
			End Set
		End Property

		''' <summary>
		''' String view of "bodega", a Char(3) column that comes back padded to 3 characters.
		''' </summary>
		Public Overridable Property Bodega() As String
			Get
				Return MyBase.GetString(ColumnNames.Bodega)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Bodega, Value)
			End Set
		End Property

		Public Overridable Property Espera() As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Espera)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Espera, Value)
			End Set
		End Property

		Public Overridable Property Anticipoiva() As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Anticipoiva)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Anticipoiva, Value)
			End Set
		End Property

		Public Overridable Property Retencionica() As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Retencionica)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Retencionica, Value)
			End Set
		End Property

		Public Overridable Property FECHACREACION() As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property

		Public Overridable Property CLAVEUSUARIO() As String
			Get
				Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
			End Set
		End Property

		Public Overridable Property TRASLADO_PYG() As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
			End Set
		End Property

		''' <summary>
		''' String view of "NUM_DOC_ESPERA", the one VarChar column. It is written and read without
		''' padding.
		''' </summary>
		Public Overridable Property NUM_DOC_ESPERA() As String
			Get
				Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
			End Set
		End Property

		Public Overridable Property ZONA() As String
			Get
				Return MyBase.GetString(ColumnNames.ZONA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.ZONA, Value)
			End Set
		End Property

		''' <summary>
		''' Integer view of "nocartera". As with every typed property here, a derived class can
		''' override it, and the "s_" setter writes through it.
		''' </summary>
		Public Overridable Property Nocartera() As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Nocartera)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Nocartera, Value)
			End Set
		End Property


	#End Region  

End Class
