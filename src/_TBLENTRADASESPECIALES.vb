Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Columns of its twin EntradasAjustes_Encabezado (as SalidasAjustes_Encabezado mirrors TBLSALIDASESPECIALES); NUMERO is the identity that TBLENTRADASESPECIALES reads with IDENT_CURRENT.
''' </summary>
Public MustInherit Class _TBLENTRADASESPECIALES
    Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName both get the table name, so queries and mapping for this entity
	''' refer to TBLENTRADASESPECIALES. If the table is renamed, both must change.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "TBLENTRADASESPECIALES"
		Me.MappingName = "TBLENTRADASESPECIALES"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' This is the filter builder behind the Where property, with one cached property per column,
    ''' 17 in all. Reading a property registers a WhereParameter on the entity's Query, and setting
    ''' that parameter's value and operator turns it into a condition of the next query built from
    ''' that Query.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Each tear-off property builds and registers a new WhereParameter on every read. This is
        ''' the way to put a second condition on a column that the cached property already covers.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


			''' <summary>
			''' NUMERO is paired with an Int SqlParameter. The clause reaches the entity through the
			''' private _clause._entity field of the enclosing WhereClause, which the nested class
			''' can see.
			''' </summary>
			Public ReadOnly Property NUMERO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property MES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.MES, Parameters.MES)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ANULADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' FECHA conditions carry a DateTime parameter, so the value compared is a full date
			''' and time, not only a date.
			''' </summary>
			Public ReadOnly Property FECHA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHA, Parameters.FECHA)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ESPERA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ESPERA, Parameters.ESPERA)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTADEBITO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTADEBITO, Parameters.CUENTADEBITO)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTACREDITO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTACREDITO, Parameters.CUENTACREDITO)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' VALOR conditions use the Decimal parameter from Parameters, which sets no precision
			''' or scale.
			''' </summary>
			Public ReadOnly Property VALOR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TRASLADO_PYG() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CODIGOPROD() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGOPROD, Parameters.CODIGOPROD)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PLANPROD() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PLANPROD, Parameters.PLANPROD)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' NUM_DOC_ESPERA filters are VarChar with a length of 12. A longer value set on the
			''' parameter is cut to 12 characters before it is sent.
			''' </summary>
			Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
				Get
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


			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' The first read builds the parameter through TearOff and caches it, and later reads
		''' return the same object. A filter written as Where.NUMERO.Value = 5 followed by a second
		''' assignment to Where.NUMERO.Value simply overwrites 5.
		''' </summary>
		Public ReadOnly Property NUMERO() As WhereParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
			End Get
		End Property

		Public ReadOnly Property MES() As WhereParameter 
			Get
				If _MES_W Is Nothing Then
					_MES_W = TearOff.MES
				End If
				Return _MES_W
			End Get
		End Property

		Public ReadOnly Property ANULADO() As WhereParameter 
			Get
				If _ANULADO_W Is Nothing Then
					_ANULADO_W = TearOff.ANULADO
				End If
				Return _ANULADO_W
			End Get
		End Property

		''' <summary>
		''' Because this property returns the same object each time, two conditions on FECHA, such
		''' as a lower and an upper bound, need the second one from TearOff.FECHA. Otherwise the
		''' second assignment replaces the first.
		''' </summary>
		Public ReadOnly Property FECHA() As WhereParameter 
			Get
				If _FECHA_W Is Nothing Then
					_FECHA_W = TearOff.FECHA
				End If
				Return _FECHA_W
			End Get
		End Property

		Public ReadOnly Property ESPERA() As WhereParameter 
			Get
				If _ESPERA_W Is Nothing Then
					_ESPERA_W = TearOff.ESPERA
				End If
				Return _ESPERA_W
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

		Public ReadOnly Property BODEGA() As WhereParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		Public ReadOnly Property CUENTADEBITO() As WhereParameter 
			Get
				If _CUENTADEBITO_W Is Nothing Then
					_CUENTADEBITO_W = TearOff.CUENTADEBITO
				End If
				Return _CUENTADEBITO_W
			End Get
		End Property

		Public ReadOnly Property CUENTACREDITO() As WhereParameter 
			Get
				If _CUENTACREDITO_W Is Nothing Then
					_CUENTACREDITO_W = TearOff.CUENTACREDITO
				End If
				Return _CUENTACREDITO_W
			End Get
		End Property

		Public ReadOnly Property VALOR() As WhereParameter 
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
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
		''' These fields cache one WhereParameter per column. They stay Nothing until the matching
		''' property is first read and become Nothing again in WhereClauseReset.
		''' </summary>
		Private _NUMERO_W As WhereParameter = Nothing
		Private _MES_W As WhereParameter = Nothing
		Private _ANULADO_W As WhereParameter = Nothing
		Private _FECHA_W As WhereParameter = Nothing
		Private _ESPERA_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing
		Private _CUENTADEBITO_W As WhereParameter = Nothing
		Private _CUENTACREDITO_W As WhereParameter = Nothing
		Private _VALOR_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _CODIGOPROD_W As WhereParameter = Nothing
		Private _PLANPROD_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing

		''' <summary>
		''' All 17 caches are cleared before the Query is flushed. The two steps belong together:
		''' flushing alone would leave cached parameters that no longer belong to the Query, and
		''' clearing alone would leave the old conditions in it.
		''' </summary>
		Public Sub WhereClauseReset()

			_NUMERO_W = Nothing
			_MES_W = Nothing
			_ANULADO_W = Nothing
			_FECHA_W = Nothing
			_ESPERA_W = Nothing
			_OBSERVACIONES_W = Nothing
			_BODEGA_W = Nothing
			_CUENTADEBITO_W = Nothing
			_CUENTACREDITO_W = Nothing
			_VALOR_W = Nothing
			_FECHACREACION_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_TRASLADO_PYG_W = Nothing
			_CODIGOPROD_W = Nothing
			_PLANPROD_W = Nothing
			_NUM_DOC_ESPERA_W = Nothing
			_ZONA_W = Nothing
				' This removes every where parameter from the Query, including ones added through
				' TearOff, which have no cache field here.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' The tear-off object is created on first use and then reused. It holds a reference back
		''' to this clause.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffWhereParameter
	End Class
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' This is the aggregate counterpart of WhereClause. Parameters are registered through
    ''' AddAggregateParameter, and the same cached-versus-TearOff rule applies: the cached property
    ''' gives one parameter per column, and TearOff gives a new one on each read.
    ''' </summary>
    Public class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffAggregateParameter

		''' <summary>
		''' The caching works the same way as in WhereClause.NUMERO: one AggregateParameter per
		''' column until AggregateClauseReset runs.
		''' </summary>
		Public ReadOnly Property NUMERO() As AggregateParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
			End Get
		End Property

		Public ReadOnly Property MES() As AggregateParameter 
			Get
				If _MES_W Is Nothing Then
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
					_FECHA_W = TearOff.FECHA
				End If
				Return _FECHA_W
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

		Public ReadOnly Property OBSERVACIONES() As AggregateParameter 
			Get
				If _OBSERVACIONES_W Is Nothing Then
					_OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return _OBSERVACIONES_W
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

		Public ReadOnly Property CUENTADEBITO() As AggregateParameter 
			Get
				If _CUENTADEBITO_W Is Nothing Then
					_CUENTADEBITO_W = TearOff.CUENTADEBITO
				End If
				Return _CUENTADEBITO_W
			End Get
		End Property

		Public ReadOnly Property CUENTACREDITO() As AggregateParameter 
			Get
				If _CUENTACREDITO_W Is Nothing Then
					_CUENTACREDITO_W = TearOff.CUENTACREDITO
				End If
				Return _CUENTACREDITO_W
			End Get
		End Property

		''' <summary>
		''' VALOR is the only Decimal column, and it uses the same parameter definition as the where
		''' clause.
		''' </summary>
		Public ReadOnly Property VALOR() As AggregateParameter 
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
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

		Private _NUMERO_W As AggregateParameter = Nothing
		Private _MES_W As AggregateParameter = Nothing
		Private _ANULADO_W As AggregateParameter = Nothing
		Private _FECHA_W As AggregateParameter = Nothing
		Private _ESPERA_W As AggregateParameter = Nothing
		Private _OBSERVACIONES_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _CUENTADEBITO_W As AggregateParameter = Nothing
		Private _CUENTACREDITO_W As AggregateParameter = Nothing
		Private _VALOR_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _CODIGOPROD_W As AggregateParameter = Nothing
		Private _PLANPROD_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing

		''' <summary>
		''' All 17 aggregate caches are cleared so that the next property read builds and registers
		''' a new parameter, not one the Query no longer holds.
		''' </summary>
		Public Sub AggregateClauseReset()

		_NUMERO_W = Nothing
		_MES_W = Nothing
		_ANULADO_W = Nothing
		_FECHA_W = Nothing
		_ESPERA_W = Nothing
		_OBSERVACIONES_W = Nothing
		_BODEGA_W = Nothing
		_CUENTADEBITO_W = Nothing
		_CUENTACREDITO_W = Nothing
		_VALOR_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_CODIGOPROD_W = Nothing
		_PLANPROD_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ZONA_W = Nothing
			' The Query's whole aggregate list is flushed, including parameters added through the
			' tear-off.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity

#Region "TearOff's"
		''' <summary>
		''' Each property read creates an AggregateParameter and appends it to the Query. Two reads
		''' of the same column produce two entries.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			''' <summary>
			''' The local is named where, but it holds an aggregate parameter. It is added with
			''' AddAggregateParameter, not to the where list.
			''' </summary>
			Public ReadOnly Property NUMERO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property MES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MES, Parameters.MES)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ANULADO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHA, Parameters.FECHA)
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

			Public ReadOnly Property OBSERVACIONES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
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

			Public ReadOnly Property CUENTADEBITO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTADEBITO, Parameters.CUENTADEBITO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTACREDITO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTACREDITO, Parameters.CUENTACREDITO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALOR() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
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

			Private _clause as AggregateClause
		End Class
#End Region	

    End Class
#End Region	

	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub

    ''' <summary>
    ''' The where and aggregate clause objects are dropped before the base flush. After FlushData,
    ''' the Where and Aggregate properties build fresh clauses whose caches are all empty.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
	

	''' <summary>
	''' Each property builds a new SqlParameter on every read, because one SqlParameter instance
	''' cannot sit in two parameter collections. Insert, update, delete and LoadByPrimaryKey each
	''' take their own copy. Names carry the @ prefix the stored procedures use.
	''' </summary>
	Protected class Parameters
		
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				' Size 0 is given for the Int, DateTime and Decimal parameters. The length only
				' matters for the Char and VarChar parameters further down.
				Return New SqlParameter("@NUMERO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property MES As SqlParameter
			Get
				' MES is VarChar of 6. A longer input value is cut to its first 6 characters when
				' sent.
				Return New SqlParameter("@MES", SqlDbType.VarChar, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ANULADO As SqlParameter
			Get
				Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property FECHA As SqlParameter
			Get
				' FECHA and FECHACREACION are both DateTime parameters with the same definition.
				Return New SqlParameter("@FECHA", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property ESPERA As SqlParameter
			Get
				Return New SqlParameter("@ESPERA", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				' OBSERVACIONES allows up to 80 characters. Anything beyond that is truncated on
				' input, not rejected by this class.
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 80)
			End Get
		End Property
		
		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				' BODEGA is declared as fixed-length Char of 3, unlike the VarChar text
				' parameters. ZONA has the same definition.
				Return New SqlParameter("@BODEGA", SqlDbType.Char, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property CUENTADEBITO As SqlParameter
			Get
				Return New SqlParameter("@CUENTADEBITO", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property CUENTACREDITO As SqlParameter
			Get
				Return New SqlParameter("@CUENTACREDITO", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property VALOR As SqlParameter
			Get
				' No precision or scale is set here, so they are not fixed by this definition.
				Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				' CLAVEUSUARIO is VarChar of 50.
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.VarChar, 50)
			End Get
		End Property
		
		Public Shared ReadOnly Property TRASLADO_PYG As SqlParameter
			Get
				Return New SqlParameter("@TRASLADO_PYG", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CODIGOPROD As SqlParameter
			Get
				' CODIGOPROD and PLANPROD are both fixed-length Char of 10.
				Return New SqlParameter("@CODIGOPROD", SqlDbType.Char, 10)
			End Get
		End Property
		
		Public Shared ReadOnly Property PLANPROD As SqlParameter
			Get
				Return New SqlParameter("@PLANPROD", SqlDbType.Char, 10)
			End Get
		End Property
		
		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				' NUM_DOC_ESPERA is VarChar, not Char, even though it has a fixed maximum of 12.
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property
		

	End Class
	
	''' <summary>
	''' The parms variable is left as Nothing, so the procedure is called without parameters. The
	''' schema prefix sits inside the brackets, in front of the procedure name.
	''' </summary>
	Public Function LoadAll() As Boolean
	
        Dim parms As ListDictionary = Nothing
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLENTRADASESPECIALESLoadAll]", parms, CommandType.StoredProcedure)
		
	End Function	

	Public Overridable Function LoadByPrimaryKey(ByVal NUMERO As Integer) As Boolean
	
        Dim parms As ListDictionary = New ListDictionary()
		parms.Add(Parameters.NUMERO, NUMERO)
		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLENTRADASESPECIALESLoadByPrimaryKey]", parms, CommandType.StoredProcedure)
		
	End Function	

#Region "Properties" 
	''' <summary>
	''' The typed properties read and write the current row through the base typed accessors. When a
	''' column may hold a database null, the s_ variant below checks for it before conversion.
	''' </summary>
	Public Overridable Property NUMERO As Integer
		
		Get
			Return MyBase.GetInteger(ColumnNames.NUMERO)
		End Get
		
		Set(ByVal value As Integer)
			MyBase.SetInteger(ColumnNames.NUMERO, value)
		End Set
		
	End Property

	Public Overridable Property MES As String
		
		Get
			Return MyBase.GetString(ColumnNames.MES)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.MES, value)
		End Set
		
	End Property

	''' <summary>
	''' ANULADO is stored as an Integer and exposed as one, with no conversion to any other type.
	''' </summary>
	Public Overridable Property ANULADO As Integer
		
		Get
			Return MyBase.GetInteger(ColumnNames.ANULADO)
		End Get
		
		Set(ByVal value As Integer)
			MyBase.SetInteger(ColumnNames.ANULADO, value)
		End Set
		
	End Property

	''' <summary>
	''' The full DateTime from the column is returned, time of day included.
	''' </summary>
	Public Overridable Property FECHA As DateTime
		
		Get
			Return MyBase.GetDateTime(ColumnNames.FECHA)
		End Get
		
		Set(ByVal value As DateTime)
			MyBase.SetDateTime(ColumnNames.FECHA, value)
		End Set
		
	End Property

	Public Overridable Property ESPERA As Integer
		
		Get
			Return MyBase.GetInteger(ColumnNames.ESPERA)
		End Get
		
		Set(ByVal value As Integer)
			MyBase.SetInteger(ColumnNames.ESPERA, value)
		End Set
		
	End Property

	Public Overridable Property OBSERVACIONES As String
		
		Get
			Return MyBase.GetString(ColumnNames.OBSERVACIONES)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.OBSERVACIONES, value)
		End Set
		
	End Property

	Public Overridable Property BODEGA As String
		
		Get
			Return MyBase.GetString(ColumnNames.BODEGA)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.BODEGA, value)
		End Set
		
	End Property

	Public Overridable Property CUENTADEBITO As String
		
		Get
			Return MyBase.GetString(ColumnNames.CUENTADEBITO)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.CUENTADEBITO, value)
		End Set
		
	End Property

	Public Overridable Property CUENTACREDITO As String
		
		Get
			Return MyBase.GetString(ColumnNames.CUENTACREDITO)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.CUENTACREDITO, value)
		End Set
		
	End Property

	''' <summary>
	''' VALOR is handed through as a Decimal, so no floating-point rounding is added on the way in
	''' or out.
	''' </summary>
	Public Overridable Property VALOR As Decimal
		
		Get
			Return MyBase.GetDecimal(ColumnNames.VALOR)
		End Get
		
		Set(ByVal value As Decimal)
			MyBase.SetDecimal(ColumnNames.VALOR, value)
		End Set
		
	End Property

	Public Overridable Property FECHACREACION As DateTime
		
		Get
			Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
		End Get
		
		Set(ByVal value As DateTime)
			MyBase.SetDateTime(ColumnNames.FECHACREACION, value)
		End Set
		
	End Property

	Public Overridable Property CLAVEUSUARIO As String
		
		Get
			Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.CLAVEUSUARIO, value)
		End Set
		
	End Property

	Public Overridable Property TRASLADO_PYG As Integer
		
		Get
			Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
		End Get
		
		Set(ByVal value As Integer)
			MyBase.SetInteger(ColumnNames.TRASLADO_PYG, value)
		End Set
		
	End Property

	Public Overridable Property CODIGOPROD As String
		
		Get
			Return MyBase.GetString(ColumnNames.CODIGOPROD)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.CODIGOPROD, value)
		End Set
		
	End Property

	Public Overridable Property PLANPROD As String
		
		Get
			Return MyBase.GetString(ColumnNames.PLANPROD)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.PLANPROD, value)
		End Set
		
	End Property

	Public Overridable Property NUM_DOC_ESPERA As String
		
		Get
			Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, value)
		End Set
		
	End Property

	Public Overridable Property ZONA As String
		
		Get
			Return MyBase.GetString(ColumnNames.ZONA)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.ZONA, value)
		End Set
		
	End Property

#End Region	

#Region "String Properties" 

	''' <summary>
	''' The s_ properties give text access for each column. A database null reads as an empty
	''' string, and other values are formatted by the matching GetXAsString call, here
	''' GetIntegerAsString.
	''' </summary>
	Public Overridable Property s_NUMERO As String
		Get
			If Me.IsColumnNull(ColumnNames.NUMERO) Then
				Return string.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.NUMERO)
			End If
		End Get
		
		Set(ByVal Value As String)
			' An empty string means "no value": it stores a database null, so s_NUMERO = "" and a
			' null NUMERO read back the same way.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.NUMERO)
			Else
				' Any other text is converted by SetIntegerAsString, and the result is written
				' through the typed NUMERO property.
				Me.NUMERO = MyBase.SetIntegerAsString(ColumnNames.NUMERO, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_MES As String
		Get
			If Me.IsColumnNull(ColumnNames.MES) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.MES)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.MES)
			Else
				Me.MES = MyBase.SetStringAsString(ColumnNames.MES, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' ANULADO follows the integer pattern: an empty string stores a database null, and other text
	''' goes through SetIntegerAsString.
	''' </summary>
	Public Overridable Property s_ANULADO As String
		Get
			If Me.IsColumnNull(ColumnNames.ANULADO) Then
				Return string.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.ANULADO)
			Else
				Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' Null FECHA reads as an empty string. Otherwise GetDateTimeAsString formats the stored date
	''' and time as text.
	''' </summary>
	Public Overridable Property s_FECHA As String
		Get
			If Me.IsColumnNull(ColumnNames.FECHA) Then
				Return string.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.FECHA)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.FECHA)
			Else
				' Non-empty text is parsed by SetDateTimeAsString, and the resulting value is
				' written through FECHA.
				Me.FECHA = MyBase.SetDateTimeAsString(ColumnNames.FECHA, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_ESPERA As String
		Get
			If Me.IsColumnNull(ColumnNames.ESPERA) Then
				Return string.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.ESPERA)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.ESPERA)
			Else
				Me.ESPERA = MyBase.SetIntegerAsString(ColumnNames.ESPERA, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_OBSERVACIONES As String
		Get
			If Me.IsColumnNull(ColumnNames.OBSERVACIONES) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.OBSERVACIONES)
			Else
				Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_BODEGA As String
		Get
			If Me.IsColumnNull(ColumnNames.BODEGA) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.BODEGA)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.BODEGA)
			Else
				Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_CUENTADEBITO As String
		Get
			If Me.IsColumnNull(ColumnNames.CUENTADEBITO) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CUENTADEBITO)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CUENTADEBITO)
			Else
				Me.CUENTADEBITO = MyBase.SetStringAsString(ColumnNames.CUENTADEBITO, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_CUENTACREDITO As String
		Get
			If Me.IsColumnNull(ColumnNames.CUENTACREDITO) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CUENTACREDITO)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CUENTACREDITO)
			Else
				Me.CUENTACREDITO = MyBase.SetStringAsString(ColumnNames.CUENTACREDITO, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' VALOR round-trips as text through GetDecimalAsString and SetDecimalAsString. Only an empty
	''' string maps to a database null.
	''' </summary>
	Public Overridable Property s_VALOR As String
		Get
			If Me.IsColumnNull(ColumnNames.VALOR) Then
				Return string.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.VALOR)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.VALOR)
			Else
				Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_FECHACREACION As String
		Get
			If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
				Return string.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.FECHACREACION)
			Else
				Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_CLAVEUSUARIO As String
		Get
			If Me.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
			Else
				Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' TRASLADO_PYG is an integer column, so it uses the integer string conversions, not the string
	''' ones.
	''' </summary>
	Public Overridable Property s_TRASLADO_PYG As String
		Get
			If Me.IsColumnNull(ColumnNames.TRASLADO_PYG) Then
				Return string.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_PYG)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
			Else
				Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_CODIGOPROD As String
		Get
			If Me.IsColumnNull(ColumnNames.CODIGOPROD) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CODIGOPROD)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CODIGOPROD)
			Else
				Me.CODIGOPROD = MyBase.SetStringAsString(ColumnNames.CODIGOPROD, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_PLANPROD As String
		Get
			If Me.IsColumnNull(ColumnNames.PLANPROD) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.PLANPROD)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.PLANPROD)
			Else
				Me.PLANPROD = MyBase.SetStringAsString(ColumnNames.PLANPROD, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_NUM_DOC_ESPERA As String
		Get
			If Me.IsColumnNull(ColumnNames.NUM_DOC_ESPERA) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.NUM_DOC_ESPERA)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
			Else
				Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' ZONA is the last s_ property. Like the others, it treats only the exact empty string as
	''' null, so text containing only spaces is passed to SetStringAsString.
	''' </summary>
	Public Overridable Property s_ZONA As String
		Get
			If Me.IsColumnNull(ColumnNames.ZONA) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.ZONA)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.ZONA)
			Else
				Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
			End If
		End Set
		
	End Property


#End Region  	

#Region "Where Clause"
    ''' <summary>
    ''' This is created on first read of Where and set back to Nothing by FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
	
    ''' <summary>
    ''' The clause is built lazily and reused, so its cached column parameters last across reads
    ''' until FlushData or WhereClauseReset.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = new WhereClause(Me)
			End If
	
			Return _whereClause
		End Get
	End Property
#End Region	

#Region "Aggregate Clause"
    Private _aggregateClause As AggregateClause = Nothing
	
	''' <summary>
	''' This works like Where: one AggregateClause per entity until FlushData discards it.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = new AggregateClause(Me)
			End If
	
			Return _aggregateClause
		End Get
	End Property
#End Region	

	''' <summary>
	''' The insert command takes all 17 parameters from CreateParameters, then switches NUMERO to
	''' output. The stored procedure produces the number, and that value flows back into the row's
	''' NUMERO column through its SourceColumn.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLENTRADASESPECIALESInsert]"
        
		CreateParameters(cmd)

		Dim p As SqlParameter
		' This looks up the parameter by name. The fresh instance from Parameters.NUMERO only
		' supplies the name "@NUMERO", and the lookup finds the parameter CreateParameters already
		' added. It has to come after CreateParameters, because looking up a name that is not in
		' the collection throws.
		p = cmd.Parameters(Parameters.NUMERO.ParameterName)
		' The direction is Output, not InputOutput, so the row's NUMERO is not sent on insert;
		' only the value the procedure returns is used.
		p.Direction = ParameterDirection.Output
		
		Return cmd

	End Function
	
	''' <summary>
	''' The update command uses the same parameters as insert, but NUMERO stays an input here, so
	''' the update procedure receives the row's existing number along with every other column.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLENTRADASESPECIALESUpdate]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	''' <summary>
	''' Delete passes only NUMERO. The procedure gets nothing else about the row.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLENTRADASESPECIALESDelete]"
		
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		p.SourceVersion = DataRowVersion.Current


		Return cmd

	End Function	
	
	''' <summary>
	''' All 17 parameters are added in column order, each bound to the current value of its column
	''' in the row the command is run for. The procedures take these parameters by name, so renaming
	''' a column here means renaming the procedure parameter as well.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.NUMERO)
		p.SourceColumn = ColumnNames.NUMERO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MES)
		p.SourceColumn = ColumnNames.MES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANULADO)
		p.SourceColumn = ColumnNames.ANULADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHA)
		p.SourceColumn = ColumnNames.FECHA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ESPERA)
		p.SourceColumn = ColumnNames.ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CUENTADEBITO)
		p.SourceColumn = ColumnNames.CUENTADEBITO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CUENTACREDITO)
		p.SourceColumn = ColumnNames.CUENTACREDITO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VALOR)
		p.SourceColumn = ColumnNames.VALOR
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

		p = cmd.Parameters.Add(Parameters.CODIGOPROD)
		p.SourceColumn = ColumnNames.CODIGOPROD
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PLANPROD)
		p.SourceColumn = ColumnNames.PLANPROD
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	''' <summary>
	''' These constants are the database column names used by the typed properties, the clause
	''' parameters and the command bindings. Here each one matches its property name.
	''' </summary>
	Public Class ColumnNames
	
		Public Const NUMERO As String = "NUMERO"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const ESPERA As String = "ESPERA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const BODEGA As String = "BODEGA"
		Public Const CUENTADEBITO As String = "CUENTADEBITO"
		Public Const CUENTACREDITO As String = "CUENTACREDITO"
		Public Const VALOR As String = "VALOR"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const CODIGOPROD As String = "CODIGOPROD"
		Public Const PLANPROD As String = "PLANPROD"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

		''' <summary>
		''' The map is filled on the first call and then shared across all instances. The Hashtable
		''' lookup is case-sensitive, so "VALOR" maps to "VALOR", while "valor" or a name that is
		''' not a column returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
				
                ht = new Hashtable
				
				ht(NUMERO) = _TBLENTRADASESPECIALES.PropertyNames.NUMERO
				ht(MES) = _TBLENTRADASESPECIALES.PropertyNames.MES
				ht(ANULADO) = _TBLENTRADASESPECIALES.PropertyNames.ANULADO
				ht(FECHA) = _TBLENTRADASESPECIALES.PropertyNames.FECHA
				ht(ESPERA) = _TBLENTRADASESPECIALES.PropertyNames.ESPERA
				ht(OBSERVACIONES) = _TBLENTRADASESPECIALES.PropertyNames.OBSERVACIONES
				ht(BODEGA) = _TBLENTRADASESPECIALES.PropertyNames.BODEGA
				ht(CUENTADEBITO) = _TBLENTRADASESPECIALES.PropertyNames.CUENTADEBITO
				ht(CUENTACREDITO) = _TBLENTRADASESPECIALES.PropertyNames.CUENTACREDITO
				ht(VALOR) = _TBLENTRADASESPECIALES.PropertyNames.VALOR
				ht(FECHACREACION) = _TBLENTRADASESPECIALES.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _TBLENTRADASESPECIALES.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _TBLENTRADASESPECIALES.PropertyNames.TRASLADO_PYG
				ht(CODIGOPROD) = _TBLENTRADASESPECIALES.PropertyNames.CODIGOPROD
				ht(PLANPROD) = _TBLENTRADASESPECIALES.PropertyNames.PLANPROD
				ht(NUM_DOC_ESPERA) = _TBLENTRADASESPECIALES.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _TBLENTRADASESPECIALES.PropertyNames.ZONA

			End If
			
			' A missing key gives Nothing, not an exception, so callers need to handle a Nothing
			' result.
			Return ht(columnName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	
	''' <summary>
	''' These constants name the typed properties, one for each column constant above.
	''' </summary>
	Public Class PropertyNames
	
		Public Const NUMERO As String = "NUMERO"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const ESPERA As String = "ESPERA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const BODEGA As String = "BODEGA"
		Public Const CUENTADEBITO As String = "CUENTADEBITO"
		Public Const CUENTACREDITO As String = "CUENTACREDITO"
		Public Const VALOR As String = "VALOR"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const CODIGOPROD As String = "CODIGOPROD"
		Public Const PLANPROD As String = "PLANPROD"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"

		''' <summary>
		''' This is the reverse lookup of ToPropertyName, with its own lazily built shared table.
		''' Since the names are identical strings, each known name maps to itself, and anything else
		''' gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
            If ht Is Nothing Then
			
				ht = new Hashtable

				ht(NUMERO) = _TBLENTRADASESPECIALES.ColumnNames.NUMERO
				ht(MES) = _TBLENTRADASESPECIALES.ColumnNames.MES
				ht(ANULADO) = _TBLENTRADASESPECIALES.ColumnNames.ANULADO
				ht(FECHA) = _TBLENTRADASESPECIALES.ColumnNames.FECHA
				ht(ESPERA) = _TBLENTRADASESPECIALES.ColumnNames.ESPERA
				ht(OBSERVACIONES) = _TBLENTRADASESPECIALES.ColumnNames.OBSERVACIONES
				ht(BODEGA) = _TBLENTRADASESPECIALES.ColumnNames.BODEGA
				ht(CUENTADEBITO) = _TBLENTRADASESPECIALES.ColumnNames.CUENTADEBITO
				ht(CUENTACREDITO) = _TBLENTRADASESPECIALES.ColumnNames.CUENTACREDITO
				ht(VALOR) = _TBLENTRADASESPECIALES.ColumnNames.VALOR
				ht(FECHACREACION) = _TBLENTRADASESPECIALES.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _TBLENTRADASESPECIALES.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _TBLENTRADASESPECIALES.ColumnNames.TRASLADO_PYG
				ht(CODIGOPROD) = _TBLENTRADASESPECIALES.ColumnNames.CODIGOPROD
				ht(PLANPROD) = _TBLENTRADASESPECIALES.ColumnNames.PLANPROD
				ht(NUM_DOC_ESPERA) = _TBLENTRADASESPECIALES.ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = _TBLENTRADASESPECIALES.ColumnNames.ZONA

			End If
			
			Return ht(propertyName)
			
		End Function
		
	
		Shared Private ht As Hashtable = Nothing
			
	End Class
	
	''' <summary>
	''' These constants name the s_ text properties, which are the column names with an s_ prefix,
	''' for example "s_FECHA" for FECHA.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const NUMERO As String = "s_NUMERO"
		Public Const MES As String = "s_MES"
		Public Const ANULADO As String = "s_ANULADO"
		Public Const FECHA As String = "s_FECHA"
		Public Const ESPERA As String = "s_ESPERA"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const BODEGA As String = "s_BODEGA"
		Public Const CUENTADEBITO As String = "s_CUENTADEBITO"
		Public Const CUENTACREDITO As String = "s_CUENTACREDITO"
		Public Const VALOR As String = "s_VALOR"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const CODIGOPROD As String = "s_CODIGOPROD"
		Public Const PLANPROD As String = "s_PLANPROD"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"

	End Class
	

End Class
