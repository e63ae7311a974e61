' Maps the pedidosc1_2000 source onto a SQL Server entity built on the dOOdads SqlClientEntity
' base, reading and writing row values by database column name and running named stored procedures
' to load, insert, update and delete. Filters are built through Where and totals through
' Aggregate; each lazily creates a nested clause object whose per-column properties pair a column
' name from ColumnNames with a fresh parameter from Parameters and hand the result to the entity's
' Query. The typed properties and their s_ string twins both go through the base class getters and
' setters, and the string forms map empty text to database null. Insert and update share one
' 25-parameter list from CreateParameters, while delete binds only the Numero key. FlushData drops
' both clause objects, so the next Where or Aggregate read starts again from empty caches.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads


''' <summary>
''' Columns of its twin pedidosp1_2000 (customer and supplier documents pair up, as nc_cxc1_2000 and nd_cxp1_2000 do).
''' </summary>
Public MustInherit Class _pedidosc1_2000
    Inherits SqlClientEntity

    ''' <summary>
    ''' Sets QuerySource and MappingName to the same name, pedidosc1_2000; the class is MustInherit,
    ''' so this runs only while a derived entity is being constructed.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "pedidosc1_2000"
        Me.MappingName = "pedidosc1_2000"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Collects filter conditions for this entity, one property per column. The plain properties
    ''' return one cached parameter per column, while the TearOff properties create a new one on
    ''' every read, so the two paths differ in whether repeated access adds more conditions.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Exposes one property per column that builds a WhereParameter with the Equal operand and
        ''' registers it on the owning entity's Query on every read; reading Numero here three times
        ''' leaves three separate Numero conditions registered, which is the way to put more than
        ''' one condition on the same column.
        ''' </summary>
        Public class TearOffWhereParameter

            ''' <summary>
            ''' Keeps the owning clause so each property can reach the entity through
            ''' _clause._entity; a nested class may read the private fields of the class that
            ''' contains it, so no extra accessor is needed.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Equal is the operand this builder gives every new condition; the constructor
					' receives only the column name, the parameter shape and that operand, and the
					' object registered on the Query is the one handed back to the caller.
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' Registration happens before the return, so merely reading the property adds
					' the condition, even when the caller ignores the result.
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property Mes() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			''' <summary>
			''' Anulado is bound as SqlDbType.Int, so its condition is typed as an integer, unlike
			''' Numero and Mes, which are Char.
			''' </summary>
			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			''' <summary>
			''' Factura uses a Char parameter of size 12, the same shape as Numero.
			''' </summary>
			Public ReadOnly Property Factura() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.Factura, Parameters.Factura, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			''' <summary>
			''' Fecha and FECHACREACION both use SqlDbType.DateTime parameters with size 0.
			''' </summary>
			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			''' <summary>
			''' Nit is bound as Char of size 20, the same width as CLAVEUSUARIO and ELABORADOPOR.
			''' </summary>
			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property Iva() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.Iva, Parameters.Iva, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property Descuento() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property DESDOS() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.DESDOS, Parameters.DESDOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property REQUISICION() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.REQUISICION, Parameters.REQUISICION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONES() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property ELABORADOPOR() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.ELABORADOPOR, Parameters.ELABORADOPOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property PUERTOEMB() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.PUERTOEMB, Parameters.PUERTOEMB, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property PUERTODES() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.PUERTODES, Parameters.PUERTODES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property INCOTERM() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.INCOTERM, Parameters.INCOTERM, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property MONEDA() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.MONEDA, Parameters.MONEDA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property FORMAPAGO() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.FORMAPAGO, Parameters.FORMAPAGO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property PLAZO() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.PLAZO, Parameters.PLAZO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property TASACAMBIO() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property ZONA() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property

			Public ReadOnly Property Nocartera() As WhereParameter
				Get
					Dim wp As WhereParameter = New WhereParameter(ColumnNames.Nocartera, Parameters.Nocartera, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(wp)
					Return wp
				End Get
			End Property


            ''' <summary>
            ''' Set once in the constructor and never replaced, this is the only route from a
            ''' tear-off property to the entity's Query.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region
		
		''' <summary>
		''' Returns one WhereParameter per clause for numero: the first read goes through
		''' TearOff.Numero, which registers it, and later reads hand back the cached object without
		''' registering again, so Where.Numero read twice still yields a single condition.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				' The Nothing test is what stops duplicates; without it this property would behave
				' like the tear-off and add a condition on every read.
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		''' <summary>
		''' Same caching pattern as Numero, for mes; the cached object and its registration stay
		''' paired until WhereClauseReset or FlushData.
		''' </summary>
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

		Public ReadOnly Property Factura() As WhereParameter 
			Get
				If _Factura_W Is Nothing Then
					_Factura_W = TearOff.Factura
				End If
				Return _Factura_W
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

		Public ReadOnly Property Valor() As WhereParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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

		Public ReadOnly Property Descuento() As WhereParameter 
			Get
				If _Descuento_W Is Nothing Then
					_Descuento_W = TearOff.Descuento
				End If
				Return _Descuento_W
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

		Public ReadOnly Property DESDOS() As WhereParameter 
			Get
				If _DESDOS_W Is Nothing Then
					_DESDOS_W = TearOff.DESDOS
				End If
				Return _DESDOS_W
			End Get
		End Property

		Public ReadOnly Property REQUISICION() As WhereParameter 
			Get
				If _REQUISICION_W Is Nothing Then
					_REQUISICION_W = TearOff.REQUISICION
				End If
				Return _REQUISICION_W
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

		Public ReadOnly Property ELABORADOPOR() As WhereParameter 
			Get
				If _ELABORADOPOR_W Is Nothing Then
					_ELABORADOPOR_W = TearOff.ELABORADOPOR
				End If
				Return _ELABORADOPOR_W
			End Get
		End Property

		Public ReadOnly Property PUERTOEMB() As WhereParameter 
			Get
				If _PUERTOEMB_W Is Nothing Then
					_PUERTOEMB_W = TearOff.PUERTOEMB
				End If
				Return _PUERTOEMB_W
			End Get
		End Property

		Public ReadOnly Property PUERTODES() As WhereParameter 
			Get
				If _PUERTODES_W Is Nothing Then
					_PUERTODES_W = TearOff.PUERTODES
				End If
				Return _PUERTODES_W
			End Get
		End Property

		Public ReadOnly Property INCOTERM() As WhereParameter 
			Get
				If _INCOTERM_W Is Nothing Then
					_INCOTERM_W = TearOff.INCOTERM
				End If
				Return _INCOTERM_W
			End Get
		End Property

		Public ReadOnly Property MONEDA() As WhereParameter 
			Get
				If _MONEDA_W Is Nothing Then
					_MONEDA_W = TearOff.MONEDA
				End If
				Return _MONEDA_W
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

		Public ReadOnly Property BODEGA() As WhereParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		Public ReadOnly Property PLAZO() As WhereParameter 
			Get
				If _PLAZO_W Is Nothing Then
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
		''' One cache slot per column, each Nothing until the matching property is first read;
		''' WhereClauseReset returns all 25 slots to Nothing.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Factura_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Iva_W As WhereParameter = Nothing
		Private _Descuento_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _DESDOS_W As WhereParameter = Nothing
		Private _REQUISICION_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _ELABORADOPOR_W As WhereParameter = Nothing
		Private _PUERTOEMB_W As WhereParameter = Nothing
		Private _PUERTODES_W As WhereParameter = Nothing
		Private _INCOTERM_W As WhereParameter = Nothing
		Private _MONEDA_W As WhereParameter = Nothing
		Private _FORMAPAGO_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing
		Private _PLAZO_W As WhereParameter = Nothing
		Private _TASACAMBIO_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _Nocartera_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached condition and then flushes the Query's where parameters, keeping the
		''' two in step: a slot left filled past a flush would be returned by its property without
		''' passing through TearOff, and so would never be registered again.
		''' </summary>
		Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Factura_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Valor_W = Nothing
		_Iva_W = Nothing
		_Descuento_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_DESDOS_W = Nothing
		_REQUISICION_W = Nothing
		_OBSERVACIONES_W = Nothing
		_ELABORADOPOR_W = Nothing
		_PUERTOEMB_W = Nothing
		_PUERTODES_W = Nothing
		_INCOTERM_W = Nothing
		_MONEDA_W = Nothing
		_FORMAPAGO_W = Nothing
		_BODEGA_W = Nothing
		_PLAZO_W = Nothing
		_TASACAMBIO_W = Nothing
		_ZONA_W = Nothing
		_Nocartera_W = Nothing
			' Clearing the slots alone does not touch what was already handed to the Query, so
			' this flush has to run as part of the same reset.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
        ''' <summary>
        ''' Built on first use and then reused for the life of the clause; the cached properties and
        ''' outside callers share this one tear-off, which keeps no per-column state of its own.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        #Region "TearOffWhereParameter Class"

        Private _tearOff As TearOffWhereParameter
        #End Region	

        ''' <summary>
        ''' Receives the entity whose Query collects the conditions; Where passes Me, so each entity
        ''' gets its own clause.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' The owning entity, reached both by the cached properties through TearOff and by the
        ''' tear-off's own properties through _clause._entity.
        ''' </summary>
        Private _entity As BusinessEntity
    End Class
	
    ''' <summary>
    ''' Same structure as WhereClause but for aggregate parameters: per-column properties build
    ''' AggregateParameter objects and register them with the entity's Query through
    ''' AddAggregateParameter.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read builds a new AggregateParameter and registers it; unlike the where tear-off,
		''' no operand is passed, only the column name and the parameter from Parameters.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		''' <summary>
		''' Reading this twice registers two Numero aggregate entries; the cached Aggregate.Numero
		''' gives a single entry no matter how often it is read.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property Mes() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property Anulado() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property Factura() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.Factura, Parameters.Factura)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property Fecha() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property Nit() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		''' <summary>
		''' Valor is bound as SqlDbType.Decimal with size 0, the shape shared by Valor, Iva,
		''' Descuento, DESDOS, PLAZO and TASACAMBIO in Parameters.
		''' </summary>
		Public ReadOnly Property Valor() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property Iva() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.Iva, Parameters.Iva)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property Descuento() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.Descuento, Parameters.Descuento)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property FECHACREACION() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property DESDOS() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.DESDOS, Parameters.DESDOS)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property REQUISICION() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.REQUISICION, Parameters.REQUISICION)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property ELABORADOPOR() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.ELABORADOPOR, Parameters.ELABORADOPOR)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property PUERTOEMB() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.PUERTOEMB, Parameters.PUERTOEMB)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property PUERTODES() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.PUERTODES, Parameters.PUERTODES)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property INCOTERM() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.INCOTERM, Parameters.INCOTERM)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property MONEDA() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.MONEDA, Parameters.MONEDA)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property FORMAPAGO() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.FORMAPAGO, Parameters.FORMAPAGO)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property BODEGA() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, Parameters.BODEGA)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property PLAZO() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.PLAZO, Parameters.PLAZO)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property TASACAMBIO() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property ZONA() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property

		Public ReadOnly Property Nocartera() As AggregateParameter
			Get
				Dim ap As AggregateParameter = New AggregateParameter(ColumnNames.Nocartera, Parameters.Nocartera)
				Me._clause._entity.Query.AddAggregateParameter(ap)
				Return ap
			End Get
		End Property


			''' <summary>
			''' The aggregate clause this tear-off serves; its private _entity field is visible here
			''' because this class is nested inside AggregateClause.
			''' </summary>
			Private _clause as AggregateClause
		End Class
#End Region
		
	
		''' <summary>
		''' Cached per clause: the first read registers through TearOff.Numero and later reads
		''' return the same AggregateParameter, so Aggregate.Numero read three times adds one entry,
		''' not three.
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

		Public ReadOnly Property Factura() As AggregateParameter 
			Get
				If _Factura_W Is Nothing Then
					_Factura_W = TearOff.Factura
				End If
				Return _Factura_W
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

		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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

		Public ReadOnly Property Descuento() As AggregateParameter 
			Get
				If _Descuento_W Is Nothing Then
					_Descuento_W = TearOff.Descuento
				End If
				Return _Descuento_W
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

		Public ReadOnly Property DESDOS() As AggregateParameter 
			Get
				If _DESDOS_W Is Nothing Then
					_DESDOS_W = TearOff.DESDOS
				End If
				Return _DESDOS_W
			End Get
		End Property

		Public ReadOnly Property REQUISICION() As AggregateParameter 
			Get
				If _REQUISICION_W Is Nothing Then
					_REQUISICION_W = TearOff.REQUISICION
				End If
				Return _REQUISICION_W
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

		Public ReadOnly Property ELABORADOPOR() As AggregateParameter 
			Get
				If _ELABORADOPOR_W Is Nothing Then
					_ELABORADOPOR_W = TearOff.ELABORADOPOR
				End If
				Return _ELABORADOPOR_W
			End Get
		End Property

		Public ReadOnly Property PUERTOEMB() As AggregateParameter 
			Get
				If _PUERTOEMB_W Is Nothing Then
					_PUERTOEMB_W = TearOff.PUERTOEMB
				End If
				Return _PUERTOEMB_W
			End Get
		End Property

		Public ReadOnly Property PUERTODES() As AggregateParameter 
			Get
				If _PUERTODES_W Is Nothing Then
					_PUERTODES_W = TearOff.PUERTODES
				End If
				Return _PUERTODES_W
			End Get
		End Property

		Public ReadOnly Property INCOTERM() As AggregateParameter 
			Get
				If _INCOTERM_W Is Nothing Then
					_INCOTERM_W = TearOff.INCOTERM
				End If
				Return _INCOTERM_W
			End Get
		End Property

		Public ReadOnly Property MONEDA() As AggregateParameter 
			Get
				If _MONEDA_W Is Nothing Then
					_MONEDA_W = TearOff.MONEDA
				End If
				Return _MONEDA_W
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

		Public ReadOnly Property BODEGA() As AggregateParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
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
					_TASACAMBIO_W = TearOff.TASACAMBIO
				End If
				Return _TASACAMBIO_W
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
		''' Cache slots for the aggregate properties, separate from the where slots of the same
		''' names because each set lives in its own nested class.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Factura_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Iva_W As AggregateParameter = Nothing
		Private _Descuento_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _DESDOS_W As AggregateParameter = Nothing
		Private _REQUISICION_W As AggregateParameter = Nothing
		Private _OBSERVACIONES_W As AggregateParameter = Nothing
		Private _ELABORADOPOR_W As AggregateParameter = Nothing
		Private _PUERTOEMB_W As AggregateParameter = Nothing
		Private _PUERTODES_W As AggregateParameter = Nothing
		Private _INCOTERM_W As AggregateParameter = Nothing
		Private _MONEDA_W As AggregateParameter = Nothing
		Private _FORMAPAGO_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _PLAZO_W As AggregateParameter = Nothing
		Private _TASACAMBIO_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _Nocartera_W As AggregateParameter = Nothing

		''' <summary>
		''' Mirrors WhereClauseReset: all 25 slots go back to Nothing and then the Query's aggregate
		''' parameters are flushed, so the next cached read registers a new entry.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Factura_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Valor_W = Nothing
		_Iva_W = Nothing
		_Descuento_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_DESDOS_W = Nothing
		_REQUISICION_W = Nothing
		_OBSERVACIONES_W = Nothing
		_ELABORADOPOR_W = Nothing
		_PUERTOEMB_W = Nothing
		_PUERTODES_W = Nothing
		_INCOTERM_W = Nothing
		_MONEDA_W = Nothing
		_FORMAPAGO_W = Nothing
		_BODEGA_W = Nothing
		_PLAZO_W = Nothing
		_TASACAMBIO_W = Nothing
		_ZONA_W = Nothing
		_Nocartera_W = Nothing
			' Only FlushAggregateParameters is called here; where conditions are reset separately
			' through WhereClauseReset.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
        ''' <summary>
        ''' Lazily created, one per aggregate clause, and shared by the cached properties and
        ''' outside callers.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        #Region "TearOffAggregateParameter Class"

        Private _tearOff As TearOffAggregateParameter
        #End Region	

        ''' <summary>
        ''' Aggregate passes Me here, tying the clause to the entity whose Query receives its
        ''' parameters.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        Private _entity As BusinessEntity
    End Class	
	
	''' <summary>
	''' Creates the WhereClause on first access and returns that same object until FlushData sets
	''' the field back to Nothing; that replacement is what gives a new set of empty caches.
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
	''' Same lifetime rule as Where: one AggregateClause per entity until FlushData.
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
	''' Both fields start as Nothing and are filled only by the Where and Aggregate getters.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
	Private _aggregateClause As AggregateClause = Nothing	
#End Region	

#Region "Query Properties"
	
    ''' <summary>
    ''' Passes straight to the base AddNew and assigns no column values, so a new row starts with
    ''' whatever the base class gives it; since this is an Overrides without NotOverridable, a
    ''' derived entity can override it again.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
		
    End Sub
	
	''' <summary>
	''' Discards both clause objects before the base flush, so cached parameters from an earlier
	''' query are not handed out afterwards.
	''' </summary>
	Public Overrides Sub FlushData()
        ' Setting the fields to Nothing drops each clause together with its caches and tear-off;
        ' the next Where or Aggregate read builds new ones.
        Me._whereClause = nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
	
		
	''' <summary>
	''' Returns the Boolean that LoadFromSql gives back for the LoadAll procedure; no Where
	''' condition is passed to the call by this method.
	''' </summary>
	Public Function LoadAll() As Boolean
	
	    Dim paramList As ListDictionary = Nothing
        
	    
    	' There are no parameters, so paramList stays Nothing. The procedure name is the
    	' SchemaStoredProcedure prefix followed by proc_pedidosc1_2000LoadAll, all inside one pair
    	' of brackets.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_pedidosc1_2000LoadAll]", paramList, CommandType.StoredProcedure)
        
    End Function

	''' <summary>
	''' Loads by numero, the only column this entity treats as a key; the same column is the sole
	''' parameter of the delete command.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		' The ListDictionary is keyed by the SqlParameter object, with the argument as its value;
		' LoadAll passes Nothing instead because it has no parameters.
		Dim paramList As ListDictionary = New ListDictionary()
		' Parameters.Numero builds a new @Numero parameter of type Char and size 12; its name has
		' to match the procedure's parameter, since SqlClient binds stored procedure parameters by
		' name.
		paramList.Add(_pedidosc1_2000.Parameters.Numero, Numero)

		' Built with the same bracketed naming as LoadAll, ending in the LoadByPrimaryKey suffix.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_pedidosc1_2000LoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

	End Function


#End Region	

#Region "Properties" 
		''' <summary>
		''' Typed accessors read and write the current row by database column name, here numero
		''' rather than Numero; they are Overridable so a derived entity can wrap them, and the s_
		''' setters write through them.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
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

		''' <summary>
		''' Anulado is held as Integer through GetInteger and SetInteger, matching its SqlDbType.Int
		''' parameter.
		''' </summary>
		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		Public Overridable Property Factura As String
			Get
				Return MyBase.GetString(ColumnNames.Factura)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Factura, Value)
			End Set
		End Property

		''' <summary>
		''' Fecha goes through GetDateTime and SetDateTime, matching its DateTime parameter.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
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

		''' <summary>
		''' Valor uses the Decimal accessors, as do Iva, Descuento, DESDOS, PLAZO and TASACAMBIO.
		''' </summary>
		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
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

		Public Overridable Property Descuento As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Descuento)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Descuento, Value)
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

		Public Overridable Property DESDOS As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.DESDOS)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.DESDOS, Value)
			End Set
		End Property

		Public Overridable Property REQUISICION As String
			Get
				Return MyBase.GetString(ColumnNames.REQUISICION)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.REQUISICION, Value)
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

		Public Overridable Property ELABORADOPOR As String
			Get
				Return MyBase.GetString(ColumnNames.ELABORADOPOR)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.ELABORADOPOR, Value)
			End Set
		End Property

		Public Overridable Property PUERTOEMB As String
			Get
				Return MyBase.GetString(ColumnNames.PUERTOEMB)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.PUERTOEMB, Value)
			End Set
		End Property

		Public Overridable Property PUERTODES As String
			Get
				Return MyBase.GetString(ColumnNames.PUERTODES)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.PUERTODES, Value)
			End Set
		End Property

		Public Overridable Property INCOTERM As String
			Get
				Return MyBase.GetString(ColumnNames.INCOTERM)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.INCOTERM, Value)
			End Set
		End Property

		Public Overridable Property MONEDA As String
			Get
				Return MyBase.GetString(ColumnNames.MONEDA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.MONEDA, Value)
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

		Public Overridable Property BODEGA As String
			Get
				Return MyBase.GetString(ColumnNames.BODEGA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.BODEGA, Value)
			End Set
		End Property

		Public Overridable Property PLAZO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.PLAZO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.PLAZO, Value)
			End Set
		End Property

		Public Overridable Property TASACAMBIO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.TASACAMBIO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.TASACAMBIO, Value)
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

		''' <summary>
		''' Nocartera is the only Integer column besides Anulado; its database name is the
		''' lower-case nocartera.
		''' </summary>
		Public Overridable Property Nocartera As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Nocartera)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Nocartera, Value)
			End Set
		End Property


#End Region  

#Region "String Properties" 

		''' <summary>
		''' String view of Numero: a null column reads as String.Empty without calling
		''' GetStringAsString, and writing empty text stores null.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set
				' VB string equality treats Nothing as equal to String.Empty, so assigning either
				' one nulls the column; a single space is not empty and is stored as text.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else	
					' The value returned by SetStringAsString is written through the Overridable
					' Numero property, so an override in a derived entity also sees values set
					' through s_Numero.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Mes As String
			Get
				If Me.IsColumnNull(ColumnNames.Mes) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Mes)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else	
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer column shown as text: the getter formats through GetIntegerAsString, and the
		''' setter converts through SetIntegerAsString before assigning Anulado, so s_Anulado = ""
		''' makes the column null while s_Anulado = "0" stores zero.
		''' </summary>
		Public Overridable Property s_Anulado As String
			Get
				If Me.IsColumnNull(ColumnNames.Anulado) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Anulado)
				Else	
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Factura As String
			Get
				If Me.IsColumnNull(ColumnNames.Factura) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Factura)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Factura)
				Else	
					Me.Factura = MyBase.SetStringAsString(ColumnNames.Factura, value)
				End If
			End Set
		End Property

		''' <summary>
		''' DateTime column: text passes through SetDateTimeAsString before it reaches Fecha, and a
		''' null Fecha reads as an empty string rather than a formatted date.
		''' </summary>
		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else	
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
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
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Nit)
				Else	
					Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal column: s_Valor = "" nulls it, and any other text is converted by
		''' SetDecimalAsString and stored through Valor.
		''' </summary>
		Public Overridable Property s_Valor As String
			Get
				If Me.IsColumnNull(ColumnNames.Valor) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Valor)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else	
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Iva As String
			Get
				If Me.IsColumnNull(ColumnNames.Iva) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Iva)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Iva)
				Else	
					Me.Iva = MyBase.SetDecimalAsString(ColumnNames.Iva, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Descuento As String
			Get
				If Me.IsColumnNull(ColumnNames.Descuento) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Descuento)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Descuento)
				Else	
					Me.Descuento = MyBase.SetDecimalAsString(ColumnNames.Descuento, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same DateTime rule as s_Fecha, applied to FECHACREACION.
		''' </summary>
		Public Overridable Property s_FECHACREACION As String
			Get
				If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FECHACREACION)
				Else	
					Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, value)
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
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
				Else	
					Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, value)
				End If
			End Set
		End Property

		Public Overridable Property s_DESDOS As String
			Get
				If Me.IsColumnNull(ColumnNames.DESDOS) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DESDOS)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DESDOS)
				Else	
					Me.DESDOS = MyBase.SetDecimalAsString(ColumnNames.DESDOS, value)
				End If
			End Set
		End Property

		Public Overridable Property s_REQUISICION As String
			Get
				If Me.IsColumnNull(ColumnNames.REQUISICION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.REQUISICION)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.REQUISICION)
				Else	
					Me.REQUISICION = MyBase.SetStringAsString(ColumnNames.REQUISICION, value)
				End If
			End Set
		End Property

		Public Overridable Property s_OBSERVACIONES As String
			Get
				If Me.IsColumnNull(ColumnNames.OBSERVACIONES) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.OBSERVACIONES)
				Else	
					Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, value)
				End If
			End Set
		End Property

		Public Overridable Property s_ELABORADOPOR As String
			Get
				If Me.IsColumnNull(ColumnNames.ELABORADOPOR) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.ELABORADOPOR)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ELABORADOPOR)
				Else	
					Me.ELABORADOPOR = MyBase.SetStringAsString(ColumnNames.ELABORADOPOR, value)
				End If
			End Set
		End Property

		Public Overridable Property s_PUERTOEMB As String
			Get
				If Me.IsColumnNull(ColumnNames.PUERTOEMB) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.PUERTOEMB)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.PUERTOEMB)
				Else	
					Me.PUERTOEMB = MyBase.SetStringAsString(ColumnNames.PUERTOEMB, value)
				End If
			End Set
		End Property

		Public Overridable Property s_PUERTODES As String
			Get
				If Me.IsColumnNull(ColumnNames.PUERTODES) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.PUERTODES)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.PUERTODES)
				Else	
					Me.PUERTODES = MyBase.SetStringAsString(ColumnNames.PUERTODES, value)
				End If
			End Set
		End Property

		Public Overridable Property s_INCOTERM As String
			Get
				If Me.IsColumnNull(ColumnNames.INCOTERM) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.INCOTERM)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.INCOTERM)
				Else	
					Me.INCOTERM = MyBase.SetStringAsString(ColumnNames.INCOTERM, value)
				End If
			End Set
		End Property

		Public Overridable Property s_MONEDA As String
			Get
				If Me.IsColumnNull(ColumnNames.MONEDA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.MONEDA)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.MONEDA)
				Else	
					Me.MONEDA = MyBase.SetStringAsString(ColumnNames.MONEDA, value)
				End If
			End Set
		End Property

		Public Overridable Property s_FORMAPAGO As String
			Get
				If Me.IsColumnNull(ColumnNames.FORMAPAGO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.FORMAPAGO)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FORMAPAGO)
				Else	
					Me.FORMAPAGO = MyBase.SetStringAsString(ColumnNames.FORMAPAGO, value)
				End If
			End Set
		End Property

		Public Overridable Property s_BODEGA As String
			Get
				If Me.IsColumnNull(ColumnNames.BODEGA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.BODEGA)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.BODEGA)
				Else	
					Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, value)
				End If
			End Set
		End Property

		Public Overridable Property s_PLAZO As String
			Get
				If Me.IsColumnNull(ColumnNames.PLAZO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.PLAZO)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.PLAZO)
				Else	
					Me.PLAZO = MyBase.SetDecimalAsString(ColumnNames.PLAZO, value)
				End If
			End Set
		End Property

		Public Overridable Property s_TASACAMBIO As String
			Get
				If Me.IsColumnNull(ColumnNames.TASACAMBIO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.TASACAMBIO)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TASACAMBIO)
				Else	
					Me.TASACAMBIO = MyBase.SetDecimalAsString(ColumnNames.TASACAMBIO, value)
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
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ZONA)
				Else	
					Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Last of the string twins, with the same null rule and an integer conversion through
		''' SetIntegerAsString.
		''' </summary>
		Public Overridable Property s_Nocartera As String
			Get
				If Me.IsColumnNull(ColumnNames.Nocartera) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Nocartera)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Nocartera)
				Else	
					Me.Nocartera = MyBase.SetIntegerAsString(ColumnNames.Nocartera, value)
				End If
			End Set
		End Property


#End Region  

#Region "Parameters"
	
	''' <summary>
	''' Protected factory of SqlParameter shapes, one per column, whose names must match the stored
	''' procedure parameters. Each read returns a New object because an SqlParameter can belong to
	''' only one parameter collection at a time, so sharing one instance between two commands would
	''' fail when the second command tried to add it.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Char of size 12; the same shape is used by LoadByPrimaryKey and by the delete
				' command for the key.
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
				' Size 0 appears on every Int, DateTime and Decimal parameter; for these
				' fixed-size types SqlClient works from the type, so only the Char parameters
				' carry a real length.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Factura As SqlParameter
			Get
				Return New SqlParameter("@Factura", SqlDbType.Char, 12)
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

		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Iva As SqlParameter
			Get
				Return New SqlParameter("@Iva", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Descuento As SqlParameter
			Get
				Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 20)
			End Get
		End Property

		Public Shared ReadOnly Property DESDOS As SqlParameter
			Get
				Return New SqlParameter("@DESDOS", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property REQUISICION As SqlParameter
			Get
				Return New SqlParameter("@REQUISICION", SqlDbType.Char, 5)
			End Get
		End Property

		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				' OBSERVACIONES has the widest parameter, Char of size 4000; the narrowest Char
				' parameters are BODEGA and ZONA, at 3.
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.Char, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property ELABORADOPOR As SqlParameter
			Get
				Return New SqlParameter("@ELABORADOPOR", SqlDbType.Char, 20)
			End Get
		End Property

		Public Shared ReadOnly Property PUERTOEMB As SqlParameter
			Get
				Return New SqlParameter("@PUERTOEMB", SqlDbType.Char, 30)
			End Get
		End Property

		Public Shared ReadOnly Property PUERTODES As SqlParameter
			Get
				Return New SqlParameter("@PUERTODES", SqlDbType.Char, 60)
			End Get
		End Property

		Public Shared ReadOnly Property INCOTERM As SqlParameter
			Get
				Return New SqlParameter("@INCOTERM", SqlDbType.Char, 15)
			End Get
		End Property

		Public Shared ReadOnly Property MONEDA As SqlParameter
			Get
				Return New SqlParameter("@MONEDA", SqlDbType.Char, 10)
			End Get
		End Property

		Public Shared ReadOnly Property FORMAPAGO As SqlParameter
			Get
				Return New SqlParameter("@FORMAPAGO", SqlDbType.Char, 30)
			End Get
		End Property

		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				Return New SqlParameter("@BODEGA", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property PLAZO As SqlParameter
			Get
				Return New SqlParameter("@PLAZO", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property TASACAMBIO As SqlParameter
			Get
				Return New SqlParameter("@TASACAMBIO", SqlDbType.Decimal, 0)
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
	''' Database column names, used as keys by every getter, setter, where and aggregate parameter
	''' and SourceColumn in this class; some differ from the property names only by case, as numero
	''' does from Numero.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero" 
		Public Const Mes As String = "mes" 
		Public Const Anulado As String = "anulado" 
		Public Const Factura As String = "factura" 
		Public Const Fecha As String = "fecha" 
		Public Const Nit As String = "nit" 
		Public Const Valor As String = "valor" 
		Public Const Iva As String = "iva" 
		Public Const Descuento As String = "descuento" 
		Public Const FECHACREACION As String = "FECHACREACION" 
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO" 
		Public Const DESDOS As String = "DESDOS" 
		Public Const REQUISICION As String = "REQUISICION" 
		Public Const OBSERVACIONES As String = "OBSERVACIONES" 
		Public Const ELABORADOPOR As String = "ELABORADOPOR" 
		Public Const PUERTOEMB As String = "PUERTOEMB" 
		Public Const PUERTODES As String = "PUERTODES" 
		Public Const INCOTERM As String = "INCOTERM" 
		Public Const MONEDA As String = "MONEDA" 
		Public Const FORMAPAGO As String = "FORMAPAGO" 
		Public Const BODEGA As String = "BODEGA" 
		Public Const PLAZO As String = "PLAZO" 
		Public Const TASACAMBIO As String = "TASACAMBIO" 
		Public Const ZONA As String = "ZONA" 
		Public Const Nocartera As String = "nocartera" 

		''' <summary>
		''' Maps a column name to its property name, building a shared Hashtable on the first call;
		''' ToPropertyName("numero") returns "Numero", while ToPropertyName("Numero") returns
		''' Nothing because the default Hashtable comparison is case-sensitive.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' Filled once and kept in the Shared field ht, so every later call only looks a name
			' up.
			If ht Is Nothing Then
			
				ht = new Hashtable
				ht(Numero) = _pedidosc1_2000.PropertyNames.Numero
				ht(Mes) = _pedidosc1_2000.PropertyNames.Mes
				ht(Anulado) = _pedidosc1_2000.PropertyNames.Anulado
				ht(Factura) = _pedidosc1_2000.PropertyNames.Factura
				ht(Fecha) = _pedidosc1_2000.PropertyNames.Fecha
				ht(Nit) = _pedidosc1_2000.PropertyNames.Nit
				ht(Valor) = _pedidosc1_2000.PropertyNames.Valor
				ht(Iva) = _pedidosc1_2000.PropertyNames.Iva
				ht(Descuento) = _pedidosc1_2000.PropertyNames.Descuento
				ht(FECHACREACION) = _pedidosc1_2000.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _pedidosc1_2000.PropertyNames.CLAVEUSUARIO
				ht(DESDOS) = _pedidosc1_2000.PropertyNames.DESDOS
				ht(REQUISICION) = _pedidosc1_2000.PropertyNames.REQUISICION
				ht(OBSERVACIONES) = _pedidosc1_2000.PropertyNames.OBSERVACIONES
				ht(ELABORADOPOR) = _pedidosc1_2000.PropertyNames.ELABORADOPOR
				ht(PUERTOEMB) = _pedidosc1_2000.PropertyNames.PUERTOEMB
				ht(PUERTODES) = _pedidosc1_2000.PropertyNames.PUERTODES
				ht(INCOTERM) = _pedidosc1_2000.PropertyNames.INCOTERM
				ht(MONEDA) = _pedidosc1_2000.PropertyNames.MONEDA
				ht(FORMAPAGO) = _pedidosc1_2000.PropertyNames.FORMAPAGO
				ht(BODEGA) = _pedidosc1_2000.PropertyNames.BODEGA
				ht(PLAZO) = _pedidosc1_2000.PropertyNames.PLAZO
				ht(TASACAMBIO) = _pedidosc1_2000.PropertyNames.TASACAMBIO
				ht(ZONA) = _pedidosc1_2000.PropertyNames.ZONA
				ht(Nocartera) = _pedidosc1_2000.PropertyNames.Nocartera

			End If
			
			' A name not in the table gives Nothing from the Hashtable indexer, and CType of
			' Nothing to String stays Nothing instead of throwing.
			Return CType(ht(columnName), String)

		End Function
		
		''' <summary>
		''' Shared, so all entities of this type use the same table; it is a different field from
		''' the ht in PropertyNames.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
#End Region	

#Region "PropertyNames"
	
	''' <summary>
	''' Property names as declared on this class, with a lookup back to the column names.
	''' </summary>
	Public class PropertyNames
		
		Public Const Numero As String = "Numero" 
		Public Const Mes As String = "Mes" 
		Public Const Anulado As String = "Anulado" 
		Public Const Factura As String = "Factura" 
		Public Const Fecha As String = "Fecha" 
		Public Const Nit As String = "Nit" 
		Public Const Valor As String = "Valor" 
		Public Const Iva As String = "Iva" 
		Public Const Descuento As String = "Descuento" 
		Public Const FECHACREACION As String = "FECHACREACION" 
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO" 
		Public Const DESDOS As String = "DESDOS" 
		Public Const REQUISICION As String = "REQUISICION" 
		Public Const OBSERVACIONES As String = "OBSERVACIONES" 
		Public Const ELABORADOPOR As String = "ELABORADOPOR" 
		Public Const PUERTOEMB As String = "PUERTOEMB" 
		Public Const PUERTODES As String = "PUERTODES" 
		Public Const INCOTERM As String = "INCOTERM" 
		Public Const MONEDA As String = "MONEDA" 
		Public Const FORMAPAGO As String = "FORMAPAGO" 
		Public Const BODEGA As String = "BODEGA" 
		Public Const PLAZO As String = "PLAZO" 
		Public Const TASACAMBIO As String = "TASACAMBIO" 
		Public Const ZONA As String = "ZONA" 
		Public Const Nocartera As String = "Nocartera" 

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName: ToColumnName("Nocartera") gives "nocartera",
		''' ToColumnName("TASACAMBIO") gives "TASACAMBIO", and an unknown or differently cased name
		''' gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				ht(Numero) = _pedidosc1_2000.ColumnNames.Numero
				ht(Mes) = _pedidosc1_2000.ColumnNames.Mes
				ht(Anulado) = _pedidosc1_2000.ColumnNames.Anulado
				ht(Factura) = _pedidosc1_2000.ColumnNames.Factura
				ht(Fecha) = _pedidosc1_2000.ColumnNames.Fecha
				ht(Nit) = _pedidosc1_2000.ColumnNames.Nit
				ht(Valor) = _pedidosc1_2000.ColumnNames.Valor
				ht(Iva) = _pedidosc1_2000.ColumnNames.Iva
				ht(Descuento) = _pedidosc1_2000.ColumnNames.Descuento
				ht(FECHACREACION) = _pedidosc1_2000.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _pedidosc1_2000.ColumnNames.CLAVEUSUARIO
				ht(DESDOS) = _pedidosc1_2000.ColumnNames.DESDOS
				ht(REQUISICION) = _pedidosc1_2000.ColumnNames.REQUISICION
				ht(OBSERVACIONES) = _pedidosc1_2000.ColumnNames.OBSERVACIONES
				ht(ELABORADOPOR) = _pedidosc1_2000.ColumnNames.ELABORADOPOR
				ht(PUERTOEMB) = _pedidosc1_2000.ColumnNames.PUERTOEMB
				ht(PUERTODES) = _pedidosc1_2000.ColumnNames.PUERTODES
				ht(INCOTERM) = _pedidosc1_2000.ColumnNames.INCOTERM
				ht(MONEDA) = _pedidosc1_2000.ColumnNames.MONEDA
				ht(FORMAPAGO) = _pedidosc1_2000.ColumnNames.FORMAPAGO
				ht(BODEGA) = _pedidosc1_2000.ColumnNames.BODEGA
				ht(PLAZO) = _pedidosc1_2000.ColumnNames.PLAZO
				ht(TASACAMBIO) = _pedidosc1_2000.ColumnNames.TASACAMBIO
				ht(ZONA) = _pedidosc1_2000.ColumnNames.ZONA
				ht(Nocartera) = _pedidosc1_2000.ColumnNames.Nocartera

			End If
			
			' Same missing-key rule as ToPropertyName: no exception, just Nothing.
			Return CType(ht(propertyName), String)

		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
#End Region	

#Region "StringPropertyNames"
	
	''' <summary>
	''' Names of the s_ string properties, one per column, each formed by putting s_ before the
	''' property name; unlike ColumnNames and PropertyNames, no lookup function comes with it.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Numero As String = "s_Numero" 
		Public Const Mes As String = "s_Mes" 
		Public Const Anulado As String = "s_Anulado" 
		Public Const Factura As String = "s_Factura" 
		Public Const Fecha As String = "s_Fecha" 
		Public Const Nit As String = "s_Nit" 
		Public Const Valor As String = "s_Valor" 
		Public Const Iva As String = "s_Iva" 
		Public Const Descuento As String = "s_Descuento" 
		Public Const FECHACREACION As String = "s_FECHACREACION" 
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO" 
		Public Const DESDOS As String = "s_DESDOS" 
		Public Const REQUISICION As String = "s_REQUISICION" 
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES" 
		Public Const ELABORADOPOR As String = "s_ELABORADOPOR" 
		Public Const PUERTOEMB As String = "s_PUERTOEMB" 
		Public Const PUERTODES As String = "s_PUERTODES" 
		Public Const INCOTERM As String = "s_INCOTERM" 
		Public Const MONEDA As String = "s_MONEDA" 
		Public Const FORMAPAGO As String = "s_FORMAPAGO" 
		Public Const BODEGA As String = "s_BODEGA" 
		Public Const PLAZO As String = "s_PLAZO" 
		Public Const TASACAMBIO As String = "s_TASACAMBIO" 
		Public Const ZONA As String = "s_ZONA" 
		Public Const Nocartera As String = "s_Nocartera" 

	End Class
#End Region		

#Region "Stored Procedure Parameters"

    ''' <summary>
    ''' Builds the insert command for the base class to run: the Insert stored procedure with every
    ''' column bound by CreateParameters and no parameter marked for output here.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand

        ' CommandType.StoredProcedure makes CommandText a procedure name rather than SQL text; no
        ' connection is attached to the command here.
        cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pedidosc1_2000Insert]" 
        ' Insert and update share this list, so both procedures have to accept all 25 parameters
        ' under the same names.
        CreateParameters(cmd)
		
		

		Return cmd 

    End Function
	
    ''' <summary>
    ''' Update command: the same parameter list as insert, differing only in the procedure suffix;
    ''' the key travels as one of the 25 values, taken from the Current row version like the rest.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
		
        cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pedidosc1_2000Update]" 
        CreateParameters(cmd)
		

		Return cmd

    End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		
        cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_pedidosc1_2000Delete]" 

		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function
	
	''' <summary>
	''' Adds one parameter per column, each tied by SourceColumn to its column and by SourceVersion
	''' to the Current value, so an ADO.NET data adapter running the command for a row fills each
	''' parameter from that row.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Add returns the parameter it just added, so the next two lines configure the same object
		' that now sits in cmd.Parameters.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		' The order of these additions does not decide which procedure parameter receives a value,
		' since SqlClient matches stored procedure parameters by name.
		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Factura)
		p.SourceColumn = ColumnNames.Factura
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Iva)
		p.SourceColumn = ColumnNames.Iva
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descuento)
		p.SourceColumn = ColumnNames.Descuento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DESDOS)
		p.SourceColumn = ColumnNames.DESDOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.REQUISICION)
		p.SourceColumn = ColumnNames.REQUISICION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ELABORADOPOR)
		p.SourceColumn = ColumnNames.ELABORADOPOR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PUERTOEMB)
		p.SourceColumn = ColumnNames.PUERTOEMB
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PUERTODES)
		p.SourceColumn = ColumnNames.PUERTODES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.INCOTERM)
		p.SourceColumn = ColumnNames.INCOTERM
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MONEDA)
		p.SourceColumn = ColumnNames.MONEDA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FORMAPAGO)
		p.SourceColumn = ColumnNames.FORMAPAGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PLAZO)
		p.SourceColumn = ColumnNames.PLAZO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TASACAMBIO)
		p.SourceColumn = ColumnNames.TASACAMBIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		' Last of the 25; a new column would need matching entries in Parameters, ColumnNames,
		' PropertyNames, StringPropertyNames, both hash tables, both clause caches and resets, and
		' this list.
		p = cmd.Parameters.Add(Parameters.Nocartera)
		p.SourceColumn = ColumnNames.Nocartera
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
#End Region	

	
End Class
