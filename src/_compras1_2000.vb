' Wraps rows of the compras1_2000 SQL Server table as a dOOdads entity. Typed properties and
' string-formatted s_ properties read and write the current row by column name. LoadAll,
' LoadByPrimaryKey and the insert, update and delete commands all run stored procedures whose
' names are built from SchemaStoredProcedure. Filters and aggregates go through the Where and
' Aggregate properties: each per-column property creates a WhereParameter or AggregateParameter,
' registers it on the entity's Query and caches it so later reads reuse it. FlushData drops both
' clause objects, so the next Where or Aggregate access starts with empty caches.
#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Abstract base for the table, so callers work with a derived concrete class. Each of the 24
''' columns appears in several parallel places: Parameters, ColumnNames, PropertyNames,
''' StringPropertyNames, a typed property, an s_ property, both clause classes with their tear-offs,
''' and CreateParameters. Adding, renaming or retyping a column means editing every one of them
''' consistently, because nothing here cross-checks them.
''' </summary>
Public MustInherit Class _compras1_2000
	Inherits SqlClientEntity

	''' <summary>
	''' Points both the query source and the mapping name at the same table name. That way dynamic
	''' queries built through Where and Aggregate and the rows this entity maps refer to
	''' compras1_2000.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "compras1_2000"
		Me.MappingName = "compras1_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions for the owning entity. Each column property hands out one cached
    ''' WhereParameter, created on first read. TearOff instead creates a new one on every read.
    ''' </summary>
    Public Class WhereClause

		''' <summary>
		''' The entity passed in owns the Query object that every parameter created by this clause
		''' is added to.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

#Region "TearOff's"
		''' <summary>
		''' Every property read here builds a new WhereParameter and registers it immediately, with
		''' no caching. Reading TearOff.Fecha twice therefore yields two separate registered
		''' conditions on the same column, each able to hold its own value, which the cached
		''' properties of WhereClause cannot do.
		''' </summary>
		Public class TearOffWhereParameter

			''' <summary>
			''' The clause is kept only to reach its entity's Query; the tear-off has no other
			''' state.
			''' </summary>
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
	
	
			''' <summary>
			''' The condition starts with the Equal operand and a fresh Char(12) parameter from
			''' Parameters.Numero. Because reading the property registers it, even evaluating it,
			''' for instance in a debugger watch, adds a condition to the query.
			''' </summary>
			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' The same object is both stored in the query and returned, so any value or
					' operand the caller sets on it afterwards is what the query later uses.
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

			Public ReadOnly Property Mes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes, WhereParameter.Operand.Equal)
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

			''' <summary>
			''' Fecha is bound through a DateTime SqlParameter, so values set on this condition are
			''' compared as dates rather than text.
			''' </summary>
			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Factura() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Factura, Parameters.Factura, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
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

			''' <summary>
			''' Valor uses a Decimal parameter. The same pattern holds for the other money-like
			''' columns below.
			''' </summary>
			Public ReadOnly Property Valor() As WhereParameter
				Get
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

			Public ReadOnly Property Codigoretencion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Codigoretencion, Parameters.Codigoretencion, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Retefuente() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Retefuente, Parameters.Retefuente, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property RETENCIONIVA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RETENCIONIVA, Parameters.RETENCIONIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BASEIVA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BASEIVA, Parameters.BASEIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DOCUMENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' NUM_DOC_ESPERA is the only column whose parameter is VarChar; every other text
			''' column uses Char.
			''' </summary>
			Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
				Get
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


			''' <summary>
			''' Back-reference used by every property above. WhereClause._entity is Private, and
			''' access works because nested types can reach private members of their containing
			''' type.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' First read delegates to TearOff.Numero, which creates and registers the parameter; later
		''' reads return the stored object without registering again. Reading Where.Numero three
		''' times therefore leaves exactly one Numero condition in the query, and all three
		''' references point to it.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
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

		Public ReadOnly Property Vencimiento() As WhereParameter 
			Get
				If _Vencimiento_W Is Nothing Then
					_Vencimiento_W = TearOff.Vencimiento
				End If
				Return _Vencimiento_W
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

		Public ReadOnly Property Nit() As WhereParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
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

		Public ReadOnly Property Iva() As WhereParameter 
			Get
				If _Iva_W Is Nothing Then
					_Iva_W = TearOff.Iva
				End If
				Return _Iva_W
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

		Public ReadOnly Property RETENCIONIVA() As WhereParameter 
			Get
				If _RETENCIONIVA_W Is Nothing Then
					_RETENCIONIVA_W = TearOff.RETENCIONIVA
				End If
				Return _RETENCIONIVA_W
			End Get
		End Property

		Public ReadOnly Property BASEIVA() As WhereParameter 
			Get
				If _BASEIVA_W Is Nothing Then
					_BASEIVA_W = TearOff.BASEIVA
				End If
				Return _BASEIVA_W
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

		''' <summary>
		''' One cache slot per column; Nothing means the column has not been asked for since
		''' construction or the last WhereClauseReset. A slot becomes non-null only through its
		''' property and returns to Nothing only in WhereClauseReset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Vencimiento_W As WhereParameter = Nothing
		Private _Factura_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Bodega_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Descuento_W As WhereParameter = Nothing
		Private _Iva_W As WhereParameter = Nothing
		Private _Codigoretencion_W As WhereParameter = Nothing
		Private _Retefuente_W As WhereParameter = Nothing
		Private _Anticipoiva_W As WhereParameter = Nothing
		Private _Retencionica_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _RETENCIONIVA_W As WhereParameter = Nothing
		Private _BASEIVA_W As WhereParameter = Nothing
		Private _DOCUMENTO_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached slot and then flushes the query's where parameters. Both halves
		''' matter. Flushing alone would leave the slots filled, and since a getter calls the
		''' tear-off only when its slot is Nothing, a flushed parameter would never be registered
		''' again. Clearing the slots alone would leave the old conditions in the query.
		''' </summary>
		Public Sub WhereClauseReset()

			_Numero_W = Nothing
			_Espera_W = Nothing
			_Mes_W = Nothing
			_Anulado_W = Nothing
			_Fecha_W = Nothing
			_Vencimiento_W = Nothing
			_Factura_W = Nothing
			_Nit_W = Nothing
			_Bodega_W = Nothing
			_Valor_W = Nothing
			_Descuento_W = Nothing
			_Iva_W = Nothing
			_Codigoretencion_W = Nothing
			_Retefuente_W = Nothing
			_Anticipoiva_W = Nothing
			_Retencionica_W = Nothing
			_FECHACREACION_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_TRASLADO_PYG_W = Nothing
			_RETENCIONIVA_W = Nothing
			_BASEIVA_W = Nothing
			_DOCUMENTO_W = Nothing
			_NUM_DOC_ESPERA_W = Nothing
			_ZONA_W = Nothing
			' Empties the entity query's where list, so conditions added through TearOff are
			' dropped as well as the cached ones.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Created at most once per clause and reused; the tear-off holds nothing but the clause
		''' reference, so one instance serves every read.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				if _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' Owning entity whose Query collects the conditions; it is set only by the constructor.
		''' </summary>
		Private _entity As BusinessEntity

	End Class	
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate expressions. Cached per-column AggregateParameters are
    ''' registered once on first read, and TearOff registers a new one on every read.
    ''' </summary>
    Public Class AggregateClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Same caching rule as in WhereClause: only the first read calls TearOff.Numero and so
		''' registers a parameter; later reads return that same instance.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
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

		Public ReadOnly Property Vencimiento() As AggregateParameter 
			Get
				If _Vencimiento_W Is Nothing Then
					_Vencimiento_W = TearOff.Vencimiento
				End If
				Return _Vencimiento_W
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

		Public ReadOnly Property Nit() As AggregateParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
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

		Public ReadOnly Property RETENCIONIVA() As AggregateParameter 
			Get
				If _RETENCIONIVA_W Is Nothing Then
					_RETENCIONIVA_W = TearOff.RETENCIONIVA
				End If
				Return _RETENCIONIVA_W
			End Get
		End Property

		Public ReadOnly Property BASEIVA() As AggregateParameter 
			Get
				If _BASEIVA_W Is Nothing Then
					_BASEIVA_W = TearOff.BASEIVA
				End If
				Return _BASEIVA_W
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

		''' <summary>
		''' Aggregate cache slots; Nothing means not yet requested since construction or the last
		''' AggregateClauseReset.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Vencimiento_W As AggregateParameter = Nothing
		Private _Factura_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Bodega_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Descuento_W As AggregateParameter = Nothing
		Private _Iva_W As AggregateParameter = Nothing
		Private _Codigoretencion_W As AggregateParameter = Nothing
		Private _Retefuente_W As AggregateParameter = Nothing
		Private _Anticipoiva_W As AggregateParameter = Nothing
		Private _Retencionica_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _RETENCIONIVA_W As AggregateParameter = Nothing
		Private _BASEIVA_W As AggregateParameter = Nothing
		Private _DOCUMENTO_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing

		''' <summary>
		''' Resets the slots before flushing the query's aggregate parameters, for the same reason
		''' as in WhereClauseReset. Otherwise a filled slot would keep returning a parameter that
		''' the query no longer holds.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Espera_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Fecha_W = Nothing
		_Vencimiento_W = Nothing
		_Factura_W = Nothing
		_Nit_W = Nothing
		_Bodega_W = Nothing
		_Valor_W = Nothing
		_Descuento_W = Nothing
		_Iva_W = Nothing
		_Codigoretencion_W = Nothing
		_Retefuente_W = Nothing
		_Anticipoiva_W = Nothing
		_Retencionica_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_RETENCIONIVA_W = Nothing
		_BASEIVA_W = Nothing
		_DOCUMENTO_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Lazily created single tear-off shared by every cached property of this clause.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				if _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' Owning entity; TearOffAggregateParameter reaches it through its back-reference, which
		''' nesting permits despite the Private modifier.
		''' </summary>
		Private _entity As BusinessEntity
#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each property read builds a new AggregateParameter from the column name and a fresh
		''' SqlParameter, and adds it to the query's aggregate list. Unlike the where tear-off, no
		''' operand is passed.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		''' <summary>
		''' The local is named where, but it holds an aggregate parameter; it is registered before
		''' being returned, so settings made on the returned object reach the query.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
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

		Public ReadOnly Property Vencimiento() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vencimiento, Parameters.Vencimiento)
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

		Public ReadOnly Property Nit() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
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

		Public ReadOnly Property Valor() As AggregateParameter
			Get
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

		Public ReadOnly Property RETENCIONIVA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RETENCIONIVA, Parameters.RETENCIONIVA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property BASEIVA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BASEIVA, Parameters.BASEIVA)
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


			''' <summary>
			''' Back-reference to the owning aggregate clause; it is never replaced after
			''' construction.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

	End Class	
#End Region	

	''' <summary>
	''' Adds a row through the base entity only; no column values are defaulted here, so callers set
	''' them through the typed or s_ properties.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()

	End Sub


	''' <summary>
	''' Drops both clause objects before the base flush. The next read of Where or Aggregate then
	''' builds a new clause with empty caches instead of returning parameters that belonged to the
	''' flushed state.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub


    ''' <summary>
    ''' Loads every row through the LoadAll stored procedure and returns whatever Boolean
    ''' LoadFromSql reports.
    ''' </summary>
    Public Function LoadAll() As Boolean
    
        ' The LoadAll procedure is called without arguments, so no parameter list is built.
        Dim sqlParams As ListDictionary = Nothing
    
    
        ' The procedure name is the SchemaStoredProcedure prefix followed by the fixed name,
        ' wrapped in square brackets as a single identifier. The same construction is used by the
        ' key load and by the insert, update and delete commands.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_compras1_2000LoadAll]", sqlParams, CommandType.StoredProcedure)
    
    End Function

    ''' <summary>
    ''' Loads by the Numero column alone, so Numero is the key the LoadByPrimaryKey procedure
    ''' expects. The method is Overridable, so a derived class may change how the load happens.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(Numero As String) As Boolean

        Dim sqlParams As ListDictionary = New ListDictionary()
        ' The dictionary key is a fresh Char(12) SqlParameter describing @Numero, and the value is
        ' the caller's string. LoadFromSql receives both the parameter definition and its value
        ' this way.
        sqlParams.Add(_compras1_2000.Parameters.Numero, Numero)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_compras1_2000LoadByPrimaryKey]", sqlParams, CommandType.StoredProcedure)

    End Function

    #Region "Parameters"
    ''' <summary>
    ''' Each property builds a new SqlParameter on every read instead of returning a shared one. An
    ''' SqlParameter can belong to only one SqlParameterCollection, so separate instances let the
    ''' insert, update, delete and load paths each add their own. The names carry the @ prefix and
    ''' must match the stored procedures' parameter names, since stored-procedure parameters are
    ''' bound by name.
    ''' </summary>
    Protected class Parameters 
        
        Public Shared ReadOnly Property Numero As SqlParameter
            Get
                ' Declared as fixed-length char with size 12. The same size is used for Factura
                ' and DOCUMENTO.
                Return New SqlParameter("@Numero", SqlDbType.Char, 12)
            End Get
        End Property
        
        Public Shared ReadOnly Property Espera As SqlParameter
            Get
                ' For Int, DateTime and Decimal parameters the size argument is 0, because
                ' fixed-size SQL types take their length from the type itself.
                Return New SqlParameter("@Espera", SqlDbType.Int, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Mes As SqlParameter
            Get
                Return New SqlParameter("@Mes", SqlDbType.Char, 6)
            End Get
        End Property
        
        Public Shared ReadOnly Property Anulado As SqlParameter
            Get
                Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fecha As SqlParameter
            Get
                ' DateTime parameter; Vencimiento and FECHACREACION use the same type.
                Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Vencimiento As SqlParameter
            Get
                Return New SqlParameter("@Vencimiento", SqlDbType.DateTime, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Factura As SqlParameter
            Get
                Return New SqlParameter("@Factura", SqlDbType.Char, 12)
            End Get
        End Property
        
        Public Shared ReadOnly Property Nit As SqlParameter
            Get
                Return New SqlParameter("@Nit", SqlDbType.Char, 20)
            End Get
        End Property
        
        Public Shared ReadOnly Property Bodega As SqlParameter
            Get
                Return New SqlParameter("@Bodega", SqlDbType.Char, 3)
            End Get
        End Property
        
        Public Shared ReadOnly Property Valor As SqlParameter
            Get
                ' Decimal parameters here set neither precision nor scale; only the type is
                ' declared.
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
        
        Public Shared ReadOnly Property Codigoretencion As SqlParameter
            Get
                Return New SqlParameter("@Codigoretencion", SqlDbType.Char, 2)
            End Get
        End Property
        
        Public Shared ReadOnly Property Retefuente As SqlParameter
            Get
                Return New SqlParameter("@Retefuente", SqlDbType.Decimal, 0)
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
        
        Public Shared ReadOnly Property RETENCIONIVA As SqlParameter
            Get
                Return New SqlParameter("@RETENCIONIVA", SqlDbType.Decimal, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property BASEIVA As SqlParameter
            Get
                Return New SqlParameter("@BASEIVA", SqlDbType.Decimal, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property DOCUMENTO As SqlParameter
            Get
                Return New SqlParameter("@DOCUMENTO", SqlDbType.Char, 12)
            End Get
        End Property
        
        Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
            Get
                ' VarChar rather than Char, so this value is sent as variable-length text, while
                ' the other text parameters are fixed-length char.
                Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZONA As SqlParameter
            Get
                Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
            End Get
        End Property
        
    End class	
    #End Region	

#Region "ColumnNames"   
    ''' <summary>
    ''' Column names as they appear in the table and in the loaded rows. The first sixteen are
    ''' lower-case and the rest upper-case. They are the keys passed to the base getters and
    ''' setters, the SourceColumn of each command parameter, and the first argument of every where
    ''' and aggregate parameter.
    ''' </summary>
    Public class ColumnNames
    
        Public Const Numero As String = "numero"
        Public Const Espera As String = "espera"
        Public Const Mes As String = "mes"
        Public Const Anulado As String = "anulado"
        Public Const Fecha As String = "fecha"
        Public Const Vencimiento As String = "vencimiento"
        Public Const Factura As String = "factura"
        Public Const Nit As String = "nit"
        Public Const Bodega As String = "bodega"
        Public Const Valor As String = "valor"
        Public Const Descuento As String = "descuento"
        Public Const Iva As String = "iva"
        Public Const Codigoretencion As String = "codigoretencion"
        Public Const Retefuente As String = "retefuente"
        Public Const Anticipoiva As String = "anticipoiva"
        Public Const Retencionica As String = "retencionica"
        Public Const FECHACREACION As String = "FECHACREACION"
        Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
        Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
        Public Const RETENCIONIVA As String = "RETENCIONIVA"
        Public Const BASEIVA As String = "BASEIVA"
        Public Const DOCUMENTO As String = "DOCUMENTO"
        Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
        Public Const ZONA As String = "ZONA"

        ''' <summary>
        ''' Maps a column name to its property name through a shared Hashtable filled on first call.
        ''' The default Hashtable is case-sensitive, so ToPropertyName("numero") returns "Numero"
        ''' while ToPropertyName("Numero") finds no entry. For a missing key the indexer yields
        ''' Nothing, and CType passes that through, so unknown names return Nothing rather than
        ''' throwing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            ' The table is built once and then reused by every later call, because ht is Shared.
            If ht Is Nothing Then

                ht = new Hashtable()
                
                ht(Numero) = _compras1_2000.PropertyNames.Numero
                ht(Espera) = _compras1_2000.PropertyNames.Espera
                ht(Mes) = _compras1_2000.PropertyNames.Mes
                ht(Anulado) = _compras1_2000.PropertyNames.Anulado
                ht(Fecha) = _compras1_2000.PropertyNames.Fecha
                ht(Vencimiento) = _compras1_2000.PropertyNames.Vencimiento
                ht(Factura) = _compras1_2000.PropertyNames.Factura
                ht(Nit) = _compras1_2000.PropertyNames.Nit
                ht(Bodega) = _compras1_2000.PropertyNames.Bodega
                ht(Valor) = _compras1_2000.PropertyNames.Valor
                ht(Descuento) = _compras1_2000.PropertyNames.Descuento
                ht(Iva) = _compras1_2000.PropertyNames.Iva
                ht(Codigoretencion) = _compras1_2000.PropertyNames.Codigoretencion
                ht(Retefuente) = _compras1_2000.PropertyNames.Retefuente
                ht(Anticipoiva) = _compras1_2000.PropertyNames.Anticipoiva
                ht(Retencionica) = _compras1_2000.PropertyNames.Retencionica
                ht(FECHACREACION) = _compras1_2000.PropertyNames.FECHACREACION
                ht(CLAVEUSUARIO) = _compras1_2000.PropertyNames.CLAVEUSUARIO
                ht(TRASLADO_PYG) = _compras1_2000.PropertyNames.TRASLADO_PYG
                ht(RETENCIONIVA) = _compras1_2000.PropertyNames.RETENCIONIVA
                ht(BASEIVA) = _compras1_2000.PropertyNames.BASEIVA
                ht(DOCUMENTO) = _compras1_2000.PropertyNames.DOCUMENTO
                ht(NUM_DOC_ESPERA) = _compras1_2000.PropertyNames.NUM_DOC_ESPERA
                ht(ZONA) = _compras1_2000.PropertyNames.ZONA

			End If
			
			' A missing key gives Nothing here, which callers must check before using the result.
			Return CType(ht(columnName), String)
			
  		End Function

		''' <summary>
		''' Shared across all instances; it stays Nothing until the first ToPropertyName call fills
		''' it.
		''' </summary>
		Shared Private ht as Hashtable = nothing		
    End Class	
#End Region

#Region "PropertyNames"    
    ''' <summary>
    ''' Names of the typed properties of this class. For the upper-case columns they equal the
    ''' column names, and for the first sixteen they differ only by the capital first letter.
    ''' </summary>
    Public class PropertyNames
    
        Public Const Numero As String = "Numero"
        Public Const Espera As String = "Espera"
        Public Const Mes As String = "Mes"
        Public Const Anulado As String = "Anulado"
        Public Const Fecha As String = "Fecha"
        Public Const Vencimiento As String = "Vencimiento"
        Public Const Factura As String = "Factura"
        Public Const Nit As String = "Nit"
        Public Const Bodega As String = "Bodega"
        Public Const Valor As String = "Valor"
        Public Const Descuento As String = "Descuento"
        Public Const Iva As String = "Iva"
        Public Const Codigoretencion As String = "Codigoretencion"
        Public Const Retefuente As String = "Retefuente"
        Public Const Anticipoiva As String = "Anticipoiva"
        Public Const Retencionica As String = "Retencionica"
        Public Const FECHACREACION As String = "FECHACREACION"
        Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
        Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
        Public Const RETENCIONIVA As String = "RETENCIONIVA"
        Public Const BASEIVA As String = "BASEIVA"
        Public Const DOCUMENTO As String = "DOCUMENTO"
        Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
        Public Const ZONA As String = "ZONA"

        ''' <summary>
        ''' Reverse of ColumnNames.ToPropertyName, with its own lazily filled shared Hashtable.
        ''' ToColumnName("Valor") returns "valor" and ToColumnName("FECHACREACION") returns
        ''' "FECHACREACION", while an unknown or differently cased name returns Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable()
                
                ht(Numero) = _compras1_2000.ColumnNames.Numero
                ht(Espera) = _compras1_2000.ColumnNames.Espera
                ht(Mes) = _compras1_2000.ColumnNames.Mes
                ht(Anulado) = _compras1_2000.ColumnNames.Anulado
                ht(Fecha) = _compras1_2000.ColumnNames.Fecha
                ht(Vencimiento) = _compras1_2000.ColumnNames.Vencimiento
                ht(Factura) = _compras1_2000.ColumnNames.Factura
                ht(Nit) = _compras1_2000.ColumnNames.Nit
                ht(Bodega) = _compras1_2000.ColumnNames.Bodega
                ht(Valor) = _compras1_2000.ColumnNames.Valor
                ht(Descuento) = _compras1_2000.ColumnNames.Descuento
                ht(Iva) = _compras1_2000.ColumnNames.Iva
                ht(Codigoretencion) = _compras1_2000.ColumnNames.Codigoretencion
                ht(Retefuente) = _compras1_2000.ColumnNames.Retefuente
                ht(Anticipoiva) = _compras1_2000.ColumnNames.Anticipoiva
                ht(Retencionica) = _compras1_2000.ColumnNames.Retencionica
                ht(FECHACREACION) = _compras1_2000.ColumnNames.FECHACREACION
                ht(CLAVEUSUARIO) = _compras1_2000.ColumnNames.CLAVEUSUARIO
                ht(TRASLADO_PYG) = _compras1_2000.ColumnNames.TRASLADO_PYG
                ht(RETENCIONIVA) = _compras1_2000.ColumnNames.RETENCIONIVA
                ht(BASEIVA) = _compras1_2000.ColumnNames.BASEIVA
                ht(DOCUMENTO) = _compras1_2000.ColumnNames.DOCUMENTO
                ht(NUM_DOC_ESPERA) = _compras1_2000.ColumnNames.NUM_DOC_ESPERA
                ht(ZONA) = _compras1_2000.ColumnNames.ZONA

			End If
			
			Return CType(ht(propertyName), String)
			
  		End Function

		''' <summary>
		''' Separate from the ColumnNames table; each class fills its own on first use.
		''' </summary>
		Shared Private ht as Hashtable = nothing		
    End Class	
#End Region	
	
#Region "StringPropertyNames"    
    ''' <summary>
    ''' Names of the s_ string properties, each being "s_" plus the typed property name, for code
    ''' that addresses those properties by name.
    ''' </summary>
    Public class StringPropertyNames
    
        Public Const Numero As String = "s_Numero"
        Public Const Espera As String = "s_Espera"
        Public Const Mes As String = "s_Mes"
        Public Const Anulado As String = "s_Anulado"
        Public Const Fecha As String = "s_Fecha"
        Public Const Vencimiento As String = "s_Vencimiento"
        Public Const Factura As String = "s_Factura"
        Public Const Nit As String = "s_Nit"
        Public Const Bodega As String = "s_Bodega"
        Public Const Valor As String = "s_Valor"
        Public Const Descuento As String = "s_Descuento"
        Public Const Iva As String = "s_Iva"
        Public Const Codigoretencion As String = "s_Codigoretencion"
        Public Const Retefuente As String = "s_Retefuente"
        Public Const Anticipoiva As String = "s_Anticipoiva"
        Public Const Retencionica As String = "s_Retencionica"
        Public Const FECHACREACION As String = "s_FECHACREACION"
        Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
        Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
        Public Const RETENCIONIVA As String = "s_RETENCIONIVA"
        Public Const BASEIVA As String = "s_BASEIVA"
        Public Const DOCUMENTO As String = "s_DOCUMENTO"
        Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
        Public Const ZONA As String = "s_ZONA"

	End Class
#End Region		
	
#Region "Properties" 
		''' <summary>
		''' The typed properties read and write the current row through the base accessor for the
		''' column's type, keyed by the ColumnNames constant. The .NET type of each property matches
		''' the SqlDbType declared in Parameters: Char and VarChar map to String, Int to Integer,
		''' DateTime to DateTime and Decimal to Decimal.
		''' </summary>
		Public Overridable Property Numero() As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		''' <summary>
		''' Integer column; the same accessor pair serves Anulado and TRASLADO_PYG.
		''' </summary>
		Public Overridable Property Espera() As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Espera)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Espera, Value)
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

		Public Overridable Property Anulado() As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime column; Vencimiento and FECHACREACION follow the same pattern.
		''' </summary>
		Public Overridable Property Fecha() As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Vencimiento() As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Vencimiento)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Vencimiento, Value)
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

		Public Overridable Property Nit() As String
			Get
				Return MyBase.GetString(ColumnNames.Nit)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Nit, Value)
			End Set
		End Property

		Public Overridable Property Bodega() As String
			Get
				Return MyBase.GetString(ColumnNames.Bodega)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Bodega, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal column; Descuento, Iva, Retefuente, Anticipoiva, Retencionica, RETENCIONIVA and
		''' BASEIVA use the same accessors.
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

		Public Overridable Property Iva() As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Iva)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Iva, Value)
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

		Public Overridable Property RETENCIONIVA() As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.RETENCIONIVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.RETENCIONIVA, Value)
			End Set
		End Property

		Public Overridable Property BASEIVA() As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.BASEIVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.BASEIVA, Value)
			End Set
		End Property

		Public Overridable Property DOCUMENTO() As String
			Get
				Return MyBase.GetString(ColumnNames.DOCUMENTO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DOCUMENTO, Value)
			End Set
		End Property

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


#End Region  
	
#Region "String Properties" 

		''' <summary>
		''' The s_ properties expose every column as text. The getter returns String.Empty for a
		''' database null and the base formatter's text otherwise. The setter treats an empty string
		''' as a request to store null, and otherwise converts the text to the column's type.
		''' Setting s_Numero to "" and then reading it back gives "" again, with the column null
		''' underneath.
		''' </summary>
		Public Overridable Property s_Numero() As String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				' In Visual Basic a string comparison treats Nothing as equal to String.Empty, so
				' assigning Nothing also nulls the column.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' The converted value is written again through the Overridable typed property.
					' Any override of Numero in a derived class therefore sees values that arrive
					' through s_Numero as well.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Espera() As String
			Get
				If Me.IsColumnNull(ColumnNames.Espera) Then
					Return String.Empty
				Else
					' Integer columns are formatted by the base integer-to-string helper; a null
					' column never reaches this call because of the check above.
					Return MyBase.GetIntegerAsString(ColumnNames.Espera)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Espera)
				Else
					' The text is parsed by the base integer helper, and the parsed Integer is
					' stored through Espera. A string that cannot be parsed fails there, before
					' the typed setter runs.
					Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Mes() As String
			Get
				If Me.IsColumnNull(ColumnNames.Mes) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Mes)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Anulado() As String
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
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Fecha() As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					' Dates are rendered by the base DateTime formatter, so the text format is
					' whatever that helper produces, not something chosen here.
					Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Vencimiento() As String
			Get
				If Me.IsColumnNull(ColumnNames.Vencimiento) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Vencimiento)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Vencimiento)
				Else
					Me.Vencimiento = MyBase.SetDateTimeAsString(ColumnNames.Vencimiento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Factura() As String
			Get
				If Me.IsColumnNull(ColumnNames.Factura) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Factura)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Factura)
				Else
					Me.Factura = MyBase.SetStringAsString(ColumnNames.Factura, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Nit() As String
			Get
				If Me.IsColumnNull(ColumnNames.Nit) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Nit)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Nit)
				Else
					Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Bodega() As String
			Get
				If Me.IsColumnNull(ColumnNames.Bodega) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Bodega)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Bodega)
				Else
					Me.Bodega = MyBase.SetStringAsString(ColumnNames.Bodega, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Valor() As String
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
					' Decimal text is parsed by the base helper and stored through the typed Valor
					' property.
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Descuento() As String
			Get
				If Me.IsColumnNull(ColumnNames.Descuento) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Descuento)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Descuento)
				Else
					Me.Descuento = MyBase.SetDecimalAsString(ColumnNames.Descuento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Iva() As String
			Get
				If Me.IsColumnNull(ColumnNames.Iva) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Iva)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Iva)
				Else
					Me.Iva = MyBase.SetDecimalAsString(ColumnNames.Iva, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Codigoretencion() As String
			Get
				If Me.IsColumnNull(ColumnNames.Codigoretencion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Codigoretencion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Codigoretencion)
				Else
					Me.Codigoretencion = MyBase.SetStringAsString(ColumnNames.Codigoretencion, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Retefuente() As String
			Get
				If Me.IsColumnNull(ColumnNames.Retefuente) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Retefuente)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Retefuente)
				Else
					Me.Retefuente = MyBase.SetDecimalAsString(ColumnNames.Retefuente, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Anticipoiva() As String
			Get
				If Me.IsColumnNull(ColumnNames.Anticipoiva) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Anticipoiva)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Anticipoiva)
				Else
					Me.Anticipoiva = MyBase.SetDecimalAsString(ColumnNames.Anticipoiva, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Retencionica() As String
			Get
				If Me.IsColumnNull(ColumnNames.Retencionica) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Retencionica)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Retencionica)
				Else
					Me.Retencionica = MyBase.SetDecimalAsString(ColumnNames.Retencionica, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_FECHACREACION() As String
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
					Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CLAVEUSUARIO() As String
			Get
				If Me.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
				Else
					Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TRASLADO_PYG() As String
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
					Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_RETENCIONIVA() As String
			Get
				If Me.IsColumnNull(ColumnNames.RETENCIONIVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.RETENCIONIVA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RETENCIONIVA)
				Else
					Me.RETENCIONIVA = MyBase.SetDecimalAsString(ColumnNames.RETENCIONIVA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_BASEIVA() As String
			Get
				If Me.IsColumnNull(ColumnNames.BASEIVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.BASEIVA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.BASEIVA)
				Else
					Me.BASEIVA = MyBase.SetDecimalAsString(ColumnNames.BASEIVA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DOCUMENTO() As String
			Get
				If Me.IsColumnNull(ColumnNames.DOCUMENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DOCUMENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DOCUMENTO)
				Else
					Me.DOCUMENTO = MyBase.SetStringAsString(ColumnNames.DOCUMENTO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NUM_DOC_ESPERA() As String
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
					Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ZONA() As String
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
					Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
				End If
			End Set
		End Property


#End Region  	

    #Region "Where Clause"
    ''' <summary>
    ''' Created on first access and kept until FlushData clears it. Every filter built through Where
    ''' between those points shares one clause and its cached parameters.
    ''' </summary>
    Public ReadOnly Property [Where]() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If

            Return _whereClause
        End Get
    End Property

    ''' <summary>
    ''' Holds the current clause; Nothing until Where is first read, and again after FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
    #End Region

    #Region "Aggregate Clause"
    ''' <summary>
    ''' Lazily created like Where and also discarded by FlushData.
    ''' </summary>
    Public ReadOnly Property [Aggregate]() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If

            Return _aggregateClause
        End Get
    End Property

    ''' <summary>
    ''' Holds the current aggregate clause, or Nothing before first use or after a flush.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
    #End Region	

    ''' <summary>
    ''' Builds the insert command as a stored-procedure call carrying all 24 column parameters. Each
    ''' parameter is bound to its row column, so the values come from the row being saved rather
    ''' than being set here.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        ' Same bracketed SchemaStoredProcedure prefix as the load methods, so all procedures for
        ' this table share one schema setting.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_compras1_2000Insert]" 
    
        CreateParameters(cmd)
    
        Return cmd
    
    End Function

    ''' <summary>
    ''' The update command sends the same full set of 24 parameters as insert, Numero included,
    ''' through the shared CreateParameters routine.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_compras1_2000Update]" 

        CreateParameters(cmd)

        Return cmd
    
    End Function

    ''' <summary>
    ''' The delete command carries only Numero, matching the single-key argument of
    ''' LoadByPrimaryKey.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand

        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_compras1_2000Delete]" 
    
        Dim p As SqlParameter
        ' A new parameter from Parameters.Numero is added here. Reusing the instance from the
        ' insert or update command would fail, because a parameter cannot sit in two collections.
        p = cmd.Parameters.Add(Parameters.Numero)
        p.SourceColumn = ColumnNames.Numero
        p.SourceVersion = DataRowVersion.Current

                
        Return cmd
    
    End Function    
    
    ''' <summary>
    ''' Adds one parameter per column in table order and binds each to its row column. Because
    ''' stored-procedure parameters are matched by name, the @ names matter, not the order. A column
    ''' missing here would simply not be sent by insert or update.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
    
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.Numero)
        ' SourceColumn names the DataRow column that ADO.NET's update path copies into this
        ' parameter for each saved row.
        p.SourceColumn = ColumnNames.Numero
        ' SourceVersion Current takes the row's present value, including edits not yet accepted,
        ' rather than the value originally loaded.
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Espera)
        p.SourceColumn = ColumnNames.Espera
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

        p = cmd.Parameters.Add(Parameters.Vencimiento)
        p.SourceColumn = ColumnNames.Vencimiento
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Factura)
        p.SourceColumn = ColumnNames.Factura
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Nit)
        p.SourceColumn = ColumnNames.Nit
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Bodega)
        p.SourceColumn = ColumnNames.Bodega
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

        p = cmd.Parameters.Add(Parameters.Codigoretencion)
        p.SourceColumn = ColumnNames.Codigoretencion
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Retefuente)
        p.SourceColumn = ColumnNames.Retefuente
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

        p = cmd.Parameters.Add(Parameters.RETENCIONIVA)
        p.SourceColumn = ColumnNames.RETENCIONIVA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.BASEIVA)
        p.SourceColumn = ColumnNames.BASEIVA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DOCUMENTO)
        p.SourceColumn = ColumnNames.DOCUMENTO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
        p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
        p.SourceVersion = DataRowVersion.Current

        ' ZONA is the last of the 24 bindings; after this loop the command holds a parameter for
        ' every column in ColumnNames.
        p = cmd.Parameters.Add(Parameters.ZONA)
        p.SourceColumn = ColumnNames.ZONA
        p.SourceVersion = DataRowVersion.Current


    End Sub
	
End Class
