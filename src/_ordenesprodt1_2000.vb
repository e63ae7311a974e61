' Maps the ordenesprodt1_2000 table to a dOOdads business entity over SqlClient. Typed and
' string-typed properties read and write the current row by column name, and LoadAll and
' LoadByPrimaryKey fill the entity through stored procedures. The insert, update and delete
' commands bind row columns back to stored procedures when the base entity saves. Where and
' Aggregate build one query parameter per column on first use, cache it and register it with the
' entity's Query, and WhereClauseReset, AggregateClauseReset and FlushData drop those caches.
' Nested classes keep column, property and string-property names in step.
#Region "Namespaces"
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Abstract, so only a derived class can be created; every column appears as a typed property, an
''' s_ string property, a Where and an Aggregate parameter, a SqlParameter definition and name
''' constants, and all of these must list the same 32 columns.
''' </summary>
Public MustInherit Class _ordenesprodt1_2000
	Inherits SqlClientEntity

	''' <summary>
	''' Both names get the same table string, so dynamic queries and the base entity's table mapping
	''' refer to one table; changing one without the other would make them disagree.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "ordenesprodt1_2000"
		Me.MappingName = "ordenesprodt1_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds at most one cached WhereParameter per column for one entity: the first read of a
    ''' column property creates and registers it, later reads return that same object, so setting
    ''' its value again changes the existing condition instead of adding a new one.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Unlike the cached properties of WhereClause, every read here creates a new
		''' WhereParameter and registers it with the owning entity's query at once; use it when one
		''' column needs more than one condition, such as a lower and an upper bound.
		''' </summary>
		Public class TearOffWhereParameter

			''' <summary>
			''' The clause is kept only to reach its private _entity; a nested class in VB may read
			''' the private fields of the class that contains it, which is why _clause._entity
			''' compiles.
			''' </summary>
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' Each read appends another condition on column "numero", bound as Char(12) through
			''' Parameters.Numero and starting with operand Equal. The parameter is registered
			''' before it is returned, so discarding the returned object does not remove the
			''' condition; reading this twice leaves two conditions in the query.
			''' </summary>
			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "tipoorden", bound as VarChar(3); read once per condition wanted,
			''' since every read registers another one.
			''' </summary>
			Public ReadOnly Property Tipoorden() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tipoorden, Parameters.Tipoorden, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "nit", bound as Char(20), registered before the caller sees it.
			''' </summary>
			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "mes", bound as Char(6), starting with operand Equal.
			''' </summary>
			Public ReadOnly Property Mes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "FECHACREACION", bound as DateTime; here column name and property
			''' name are spelled the same.
			''' </summary>
			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "fecha", DateTime; for a date range read this twice and give each
			''' returned condition its own bound.
			''' </summary>
			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "fechaentrega", DateTime, added to the query on every read.
			''' </summary>
			Public ReadOnly Property Fechaentrega() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fechaentrega, Parameters.Fechaentrega, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "referencia", bound as VarChar(20).
			''' </summary>
			Public ReadOnly Property Referencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "BODEGA", bound as Char(3).
			''' </summary>
			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "anulado", bound as Int with size 0, since the type fixes its own
			''' width.
			''' </summary>
			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "espera", bound as Int.
			''' </summary>
			Public ReadOnly Property Espera() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "valor", bound as Decimal with no size, precision or scale set.
			''' </summary>
			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "CLAVEUSUARIO", bound as Char(8).
			''' </summary>
			Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "OBSERVACIONES", bound as VarChar(4000), the widest string binding
			''' used here.
			''' </summary>
			Public ReadOnly Property OBSERVACIONES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "SITIOENT", bound as Char(30).
			''' </summary>
			Public ReadOnly Property SITIOENT() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SITIOENT, Parameters.SITIOENT, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "ZONA", bound as Char(3), like BODEGA.
			''' </summary>
			Public ReadOnly Property ZONA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "consumotela", bound as Decimal.
			''' </summary>
			Public ReadOnly Property Consumotela() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consumotela, Parameters.Consumotela, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "metrosutilizados", bound as Decimal.
			''' </summary>
			Public ReadOnly Property Metrosutilizados() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Metrosutilizados, Parameters.Metrosutilizados, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "campana", bound as VarChar(4000).
			''' </summary>
			Public ReadOnly Property Campana() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Campana, Parameters.Campana, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "ordencompra", bound as VarChar(4000).
			''' </summary>
			Public ReadOnly Property Ordencompra() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ordencompra, Parameters.Ordencompra, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' T1 to T6 each pair a codigo column bound as VarChar(20) with a consumo column bound
			''' as Decimal; this one adds a condition on "t1codigo".
			''' </summary>
			Public ReadOnly Property T1codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T1codigo, Parameters.T1codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "t1consumo", Decimal.
			''' </summary>
			Public ReadOnly Property T1consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T1consumo, Parameters.T1consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "t2codigo", VarChar(20).
			''' </summary>
			Public ReadOnly Property T2codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T2codigo, Parameters.T2codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "t2consumo", Decimal.
			''' </summary>
			Public ReadOnly Property T2consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T2consumo, Parameters.T2consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "t3codigo", VarChar(20).
			''' </summary>
			Public ReadOnly Property T3codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T3codigo, Parameters.T3codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "t3consumo", Decimal.
			''' </summary>
			Public ReadOnly Property T3consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T3consumo, Parameters.T3consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "t4codigo", VarChar(20).
			''' </summary>
			Public ReadOnly Property T4codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T4codigo, Parameters.T4codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "t4consumo", Decimal.
			''' </summary>
			Public ReadOnly Property T4consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T4consumo, Parameters.T4consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "t5codigo", VarChar(20).
			''' </summary>
			Public ReadOnly Property T5codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T5codigo, Parameters.T5codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "t5consumo", Decimal.
			''' </summary>
			Public ReadOnly Property T5consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T5consumo, Parameters.T5consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "t6codigo", VarChar(20).
			''' </summary>
			Public ReadOnly Property T6codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T6codigo, Parameters.T6codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New condition on "t6consumo", Decimal; like every tear-off property it registers
			''' before returning.
			''' </summary>
			Public ReadOnly Property T6consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T6consumo, Parameters.T6consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Set once by the constructor and never replaced, so every parameter from this
			''' tear-off goes to the same entity's query.
			''' </summary>
			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' Returns the one cached numero condition, creating and registering it through TearOff on
		''' the first read only; it stays the same object until WhereClauseReset or FlushData
		''' discards it. A condition made through TearOff.Numero is not stored here, so Where.Numero
		''' and Where.TearOff.Numero give two separate conditions.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		''' <summary>
		''' Cached tipoorden condition: registered once, then the same object is returned on every
		''' read.
		''' </summary>
		Public ReadOnly Property Tipoorden() As WhereParameter 
			Get
				If _Tipoorden_W Is Nothing Then
					_Tipoorden_W = TearOff.Tipoorden
				End If
				Return _Tipoorden_W
			End Get
		End Property

		''' <summary>
		''' Cached nit condition; setting its value twice keeps only the second value.
		''' </summary>
		Public ReadOnly Property Nit() As WhereParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
			End Get
		End Property

		''' <summary>
		''' Cached mes condition, created through TearOff on first use.
		''' </summary>
		Public ReadOnly Property Mes() As WhereParameter 
			Get
				If _Mes_W Is Nothing Then
					_Mes_W = TearOff.Mes
				End If
				Return _Mes_W
			End Get
		End Property

		''' <summary>
		''' Cached FECHACREACION condition; a second bound on this column needs
		''' TearOff.FECHACREACION instead.
		''' </summary>
		Public ReadOnly Property FECHACREACION() As WhereParameter 
			Get
				If _FECHACREACION_W Is Nothing Then
					_FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return _FECHACREACION_W
			End Get
		End Property

		''' <summary>
		''' Cached fecha condition, one per clause until reset.
		''' </summary>
		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		''' <summary>
		''' Cached fechaentrega condition, registered once on first read.
		''' </summary>
		Public ReadOnly Property Fechaentrega() As WhereParameter 
			Get
				If _Fechaentrega_W Is Nothing Then
					_Fechaentrega_W = TearOff.Fechaentrega
				End If
				Return _Fechaentrega_W
			End Get
		End Property

		''' <summary>
		''' Cached referencia condition.
		''' </summary>
		Public ReadOnly Property Referencia() As WhereParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
			End Get
		End Property

		''' <summary>
		''' Cached BODEGA condition.
		''' </summary>
		Public ReadOnly Property BODEGA() As WhereParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		''' <summary>
		''' Cached anulado condition; its binding is Int.
		''' </summary>
		Public ReadOnly Property Anulado() As WhereParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
			End Get
		End Property

		''' <summary>
		''' Cached espera condition; its binding is Int.
		''' </summary>
		Public ReadOnly Property Espera() As WhereParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
			End Get
		End Property

		''' <summary>
		''' Cached valor condition; its binding is Decimal.
		''' </summary>
		Public ReadOnly Property Valor() As WhereParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		''' <summary>
		''' Cached CLAVEUSUARIO condition.
		''' </summary>
		Public ReadOnly Property CLAVEUSUARIO() As WhereParameter 
			Get
				If _CLAVEUSUARIO_W Is Nothing Then
					_CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return _CLAVEUSUARIO_W
			End Get
		End Property

		''' <summary>
		''' Cached OBSERVACIONES condition.
		''' </summary>
		Public ReadOnly Property OBSERVACIONES() As WhereParameter 
			Get
				If _OBSERVACIONES_W Is Nothing Then
					_OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return _OBSERVACIONES_W
			End Get
		End Property

		''' <summary>
		''' Cached SITIOENT condition.
		''' </summary>
		Public ReadOnly Property SITIOENT() As WhereParameter 
			Get
				If _SITIOENT_W Is Nothing Then
					_SITIOENT_W = TearOff.SITIOENT
				End If
				Return _SITIOENT_W
			End Get
		End Property

		''' <summary>
		''' Cached ZONA condition.
		''' </summary>
		Public ReadOnly Property ZONA() As WhereParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		''' <summary>
		''' Cached consumotela condition.
		''' </summary>
		Public ReadOnly Property Consumotela() As WhereParameter 
			Get
				If _Consumotela_W Is Nothing Then
					_Consumotela_W = TearOff.Consumotela
				End If
				Return _Consumotela_W
			End Get
		End Property

		''' <summary>
		''' Cached metrosutilizados condition.
		''' </summary>
		Public ReadOnly Property Metrosutilizados() As WhereParameter 
			Get
				If _Metrosutilizados_W Is Nothing Then
					_Metrosutilizados_W = TearOff.Metrosutilizados
				End If
				Return _Metrosutilizados_W
			End Get
		End Property

		''' <summary>
		''' Cached campana condition.
		''' </summary>
		Public ReadOnly Property Campana() As WhereParameter 
			Get
				If _Campana_W Is Nothing Then
					_Campana_W = TearOff.Campana
				End If
				Return _Campana_W
			End Get
		End Property

		''' <summary>
		''' Cached ordencompra condition.
		''' </summary>
		Public ReadOnly Property Ordencompra() As WhereParameter 
			Get
				If _Ordencompra_W Is Nothing Then
					_Ordencompra_W = TearOff.Ordencompra
				End If
				Return _Ordencompra_W
			End Get
		End Property

		''' <summary>
		''' Cached t1codigo condition; the T-numbered properties below follow the same pattern up to
		''' T6.
		''' </summary>
		Public ReadOnly Property T1codigo() As WhereParameter 
			Get
				If _T1codigo_W Is Nothing Then
					_T1codigo_W = TearOff.T1codigo
				End If
				Return _T1codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t1consumo condition.
		''' </summary>
		Public ReadOnly Property T1consumo() As WhereParameter 
			Get
				If _T1consumo_W Is Nothing Then
					_T1consumo_W = TearOff.T1consumo
				End If
				Return _T1consumo_W
			End Get
		End Property

		''' <summary>
		''' Cached t2codigo condition.
		''' </summary>
		Public ReadOnly Property T2codigo() As WhereParameter 
			Get
				If _T2codigo_W Is Nothing Then
					_T2codigo_W = TearOff.T2codigo
				End If
				Return _T2codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t2consumo condition.
		''' </summary>
		Public ReadOnly Property T2consumo() As WhereParameter 
			Get
				If _T2consumo_W Is Nothing Then
					_T2consumo_W = TearOff.T2consumo
				End If
				Return _T2consumo_W
			End Get
		End Property

		''' <summary>
		''' Cached t3codigo condition.
		''' </summary>
		Public ReadOnly Property T3codigo() As WhereParameter 
			Get
				If _T3codigo_W Is Nothing Then
					_T3codigo_W = TearOff.T3codigo
				End If
				Return _T3codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t3consumo condition.
		''' </summary>
		Public ReadOnly Property T3consumo() As WhereParameter 
			Get
				If _T3consumo_W Is Nothing Then
					_T3consumo_W = TearOff.T3consumo
				End If
				Return _T3consumo_W
			End Get
		End Property

		''' <summary>
		''' Cached t4codigo condition.
		''' </summary>
		Public ReadOnly Property T4codigo() As WhereParameter 
			Get
				If _T4codigo_W Is Nothing Then
					_T4codigo_W = TearOff.T4codigo
				End If
				Return _T4codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t4consumo condition.
		''' </summary>
		Public ReadOnly Property T4consumo() As WhereParameter 
			Get
				If _T4consumo_W Is Nothing Then
					_T4consumo_W = TearOff.T4consumo
				End If
				Return _T4consumo_W
			End Get
		End Property

		''' <summary>
		''' Cached t5codigo condition.
		''' </summary>
		Public ReadOnly Property T5codigo() As WhereParameter 
			Get
				If _T5codigo_W Is Nothing Then
					_T5codigo_W = TearOff.T5codigo
				End If
				Return _T5codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t5consumo condition.
		''' </summary>
		Public ReadOnly Property T5consumo() As WhereParameter 
			Get
				If _T5consumo_W Is Nothing Then
					_T5consumo_W = TearOff.T5consumo
				End If
				Return _T5consumo_W
			End Get
		End Property

		''' <summary>
		''' Cached t6codigo condition.
		''' </summary>
		Public ReadOnly Property T6codigo() As WhereParameter 
			Get
				If _T6codigo_W Is Nothing Then
					_T6codigo_W = TearOff.T6codigo
				End If
				Return _T6codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t6consumo condition, the last of the 32.
		''' </summary>
		Public ReadOnly Property T6consumo() As WhereParameter 
			Get
				If _T6consumo_W Is Nothing Then
					_T6consumo_W = TearOff.T6consumo
				End If
				Return _T6consumo_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column; Nothing means no condition has been registered for that
		''' column through the cached property since the last reset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Tipoorden_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Fechaentrega_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _SITIOENT_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _Consumotela_W As WhereParameter = Nothing
		Private _Metrosutilizados_W As WhereParameter = Nothing
		Private _Campana_W As WhereParameter = Nothing
		Private _Ordencompra_W As WhereParameter = Nothing
		Private _T1codigo_W As WhereParameter = Nothing
		Private _T1consumo_W As WhereParameter = Nothing
		Private _T2codigo_W As WhereParameter = Nothing
		Private _T2consumo_W As WhereParameter = Nothing
		Private _T3codigo_W As WhereParameter = Nothing
		Private _T3consumo_W As WhereParameter = Nothing
		Private _T4codigo_W As WhereParameter = Nothing
		Private _T4consumo_W As WhereParameter = Nothing
		Private _T5codigo_W As WhereParameter = Nothing
		Private _T5consumo_W As WhereParameter = Nothing
		Private _T6codigo_W As WhereParameter = Nothing
		Private _T6consumo_W As WhereParameter = Nothing

		''' <summary>
		''' Clears the cache and the query's where list together. Without the flush, old conditions
		''' would stay in the query; without the Nothing assignments, the properties would keep
		''' returning parameters the query no longer holds, so values set on them would have no
		''' effect.
		''' </summary>
		Public Sub WhereClauseReset()

		' Every field must be cleared here; a column left out would keep its stale parameter after
		' the flush.
		_Numero_W = Nothing
		_Tipoorden_W = Nothing
		_Nit_W = Nothing
		_Mes_W = Nothing
		_FECHACREACION_W = Nothing
		_Fecha_W = Nothing
		_Fechaentrega_W = Nothing
		_Referencia_W = Nothing
		_BODEGA_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Valor_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_OBSERVACIONES_W = Nothing
		_SITIOENT_W = Nothing
		_ZONA_W = Nothing
		_Consumotela_W = Nothing
		_Metrosutilizados_W = Nothing
		_Campana_W = Nothing
		_Ordencompra_W = Nothing
		_T1codigo_W = Nothing
		_T1consumo_W = Nothing
		_T2codigo_W = Nothing
		_T2consumo_W = Nothing
		_T3codigo_W = Nothing
		_T3consumo_W = Nothing
		_T4codigo_W = Nothing
		_T4consumo_W = Nothing
		_T5codigo_W = Nothing
		_T5consumo_W = Nothing
		_T6codigo_W = Nothing
		_T6consumo_W = Nothing
			' Runs after the fields are cleared; it also drops conditions added through TearOff,
			' which were never cached.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Receives the owning entity, which is what every registered parameter is added to; the
		''' Where property passes Me.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created on first use by TearOff and kept, since it holds no state besides this clause.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
		''' <summary>
		''' The cached column properties above create their parameters through this single instance.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				if _tearOff Is Nothing then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				return _tearOff
			End Get
		End Property

		''' <summary>
		''' Private, yet read by TearOffWhereParameter, because nested classes may read the private
		''' fields of the class that contains them.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Created on first read and then reused, so conditions set through Where on one call stay
    ''' visible on later calls until FlushData sets the field back to Nothing.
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
    ''' Nothing until Where is first read, and again after FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Same caching pattern as WhereClause, but each column yields an AggregateParameter registered
    ''' with AddAggregateParameter; no operand is passed, only the column name and its SqlParameter
    ''' definition.
    ''' </summary>
    Public Class AggregateClause

		''' <summary>
		''' The Aggregate property passes Me, so all aggregate parameters go to this entity's query.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Returns the cached numero aggregate, created and registered through TearOff on first
		''' read; TearOff.Numero would add a second, separate aggregate on the same column.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		''' <summary>
		''' Cached tipoorden aggregate, registered once.
		''' </summary>
		Public ReadOnly Property Tipoorden() As AggregateParameter 
			Get
				If _Tipoorden_W Is Nothing Then
					_Tipoorden_W = TearOff.Tipoorden
				End If
				Return _Tipoorden_W
			End Get
		End Property

		''' <summary>
		''' Cached nit aggregate.
		''' </summary>
		Public ReadOnly Property Nit() As AggregateParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
			End Get
		End Property

		''' <summary>
		''' Cached mes aggregate.
		''' </summary>
		Public ReadOnly Property Mes() As AggregateParameter 
			Get
				If _Mes_W Is Nothing Then
					_Mes_W = TearOff.Mes
				End If
				Return _Mes_W
			End Get
		End Property

		''' <summary>
		''' Cached FECHACREACION aggregate.
		''' </summary>
		Public ReadOnly Property FECHACREACION() As AggregateParameter 
			Get
				If _FECHACREACION_W Is Nothing Then
					_FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return _FECHACREACION_W
			End Get
		End Property

		''' <summary>
		''' Cached fecha aggregate.
		''' </summary>
		Public ReadOnly Property Fecha() As AggregateParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		''' <summary>
		''' Cached fechaentrega aggregate.
		''' </summary>
		Public ReadOnly Property Fechaentrega() As AggregateParameter 
			Get
				If _Fechaentrega_W Is Nothing Then
					_Fechaentrega_W = TearOff.Fechaentrega
				End If
				Return _Fechaentrega_W
			End Get
		End Property

		''' <summary>
		''' Cached referencia aggregate.
		''' </summary>
		Public ReadOnly Property Referencia() As AggregateParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
			End Get
		End Property

		''' <summary>
		''' Cached BODEGA aggregate.
		''' </summary>
		Public ReadOnly Property BODEGA() As AggregateParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		''' <summary>
		''' Cached anulado aggregate on an Int binding.
		''' </summary>
		Public ReadOnly Property Anulado() As AggregateParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
			End Get
		End Property

		''' <summary>
		''' Cached espera aggregate on an Int binding.
		''' </summary>
		Public ReadOnly Property Espera() As AggregateParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
			End Get
		End Property

		''' <summary>
		''' Cached valor aggregate on a Decimal binding.
		''' </summary>
		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		''' <summary>
		''' Cached CLAVEUSUARIO aggregate.
		''' </summary>
		Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter 
			Get
				If _CLAVEUSUARIO_W Is Nothing Then
					_CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return _CLAVEUSUARIO_W
			End Get
		End Property

		''' <summary>
		''' Cached OBSERVACIONES aggregate.
		''' </summary>
		Public ReadOnly Property OBSERVACIONES() As AggregateParameter 
			Get
				If _OBSERVACIONES_W Is Nothing Then
					_OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return _OBSERVACIONES_W
			End Get
		End Property

		''' <summary>
		''' Cached SITIOENT aggregate.
		''' </summary>
		Public ReadOnly Property SITIOENT() As AggregateParameter 
			Get
				If _SITIOENT_W Is Nothing Then
					_SITIOENT_W = TearOff.SITIOENT
				End If
				Return _SITIOENT_W
			End Get
		End Property

		''' <summary>
		''' Cached ZONA aggregate.
		''' </summary>
		Public ReadOnly Property ZONA() As AggregateParameter 
			Get
				If _ZONA_W Is Nothing Then
					_ZONA_W = TearOff.ZONA
				End If
				Return _ZONA_W
			End Get
		End Property

		''' <summary>
		''' Cached consumotela aggregate.
		''' </summary>
		Public ReadOnly Property Consumotela() As AggregateParameter 
			Get
				If _Consumotela_W Is Nothing Then
					_Consumotela_W = TearOff.Consumotela
				End If
				Return _Consumotela_W
			End Get
		End Property

		''' <summary>
		''' Cached metrosutilizados aggregate.
		''' </summary>
		Public ReadOnly Property Metrosutilizados() As AggregateParameter 
			Get
				If _Metrosutilizados_W Is Nothing Then
					_Metrosutilizados_W = TearOff.Metrosutilizados
				End If
				Return _Metrosutilizados_W
			End Get
		End Property

		''' <summary>
		''' Cached campana aggregate.
		''' </summary>
		Public ReadOnly Property Campana() As AggregateParameter 
			Get
				If _Campana_W Is Nothing Then
					_Campana_W = TearOff.Campana
				End If
				Return _Campana_W
			End Get
		End Property

		''' <summary>
		''' Cached ordencompra aggregate.
		''' </summary>
		Public ReadOnly Property Ordencompra() As AggregateParameter 
			Get
				If _Ordencompra_W Is Nothing Then
					_Ordencompra_W = TearOff.Ordencompra
				End If
				Return _Ordencompra_W
			End Get
		End Property

		''' <summary>
		''' Cached t1codigo aggregate; T2 to T6 below repeat the same pattern.
		''' </summary>
		Public ReadOnly Property T1codigo() As AggregateParameter 
			Get
				If _T1codigo_W Is Nothing Then
					_T1codigo_W = TearOff.T1codigo
				End If
				Return _T1codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t1consumo aggregate.
		''' </summary>
		Public ReadOnly Property T1consumo() As AggregateParameter 
			Get
				If _T1consumo_W Is Nothing Then
					_T1consumo_W = TearOff.T1consumo
				End If
				Return _T1consumo_W
			End Get
		End Property

		''' <summary>
		''' Cached t2codigo aggregate.
		''' </summary>
		Public ReadOnly Property T2codigo() As AggregateParameter 
			Get
				If _T2codigo_W Is Nothing Then
					_T2codigo_W = TearOff.T2codigo
				End If
				Return _T2codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t2consumo aggregate.
		''' </summary>
		Public ReadOnly Property T2consumo() As AggregateParameter 
			Get
				If _T2consumo_W Is Nothing Then
					_T2consumo_W = TearOff.T2consumo
				End If
				Return _T2consumo_W
			End Get
		End Property

		''' <summary>
		''' Cached t3codigo aggregate.
		''' </summary>
		Public ReadOnly Property T3codigo() As AggregateParameter 
			Get
				If _T3codigo_W Is Nothing Then
					_T3codigo_W = TearOff.T3codigo
				End If
				Return _T3codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t3consumo aggregate.
		''' </summary>
		Public ReadOnly Property T3consumo() As AggregateParameter 
			Get
				If _T3consumo_W Is Nothing Then
					_T3consumo_W = TearOff.T3consumo
				End If
				Return _T3consumo_W
			End Get
		End Property

		''' <summary>
		''' Cached t4codigo aggregate.
		''' </summary>
		Public ReadOnly Property T4codigo() As AggregateParameter 
			Get
				If _T4codigo_W Is Nothing Then
					_T4codigo_W = TearOff.T4codigo
				End If
				Return _T4codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t4consumo aggregate.
		''' </summary>
		Public ReadOnly Property T4consumo() As AggregateParameter 
			Get
				If _T4consumo_W Is Nothing Then
					_T4consumo_W = TearOff.T4consumo
				End If
				Return _T4consumo_W
			End Get
		End Property

		''' <summary>
		''' Cached t5codigo aggregate.
		''' </summary>
		Public ReadOnly Property T5codigo() As AggregateParameter 
			Get
				If _T5codigo_W Is Nothing Then
					_T5codigo_W = TearOff.T5codigo
				End If
				Return _T5codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t5consumo aggregate.
		''' </summary>
		Public ReadOnly Property T5consumo() As AggregateParameter 
			Get
				If _T5consumo_W Is Nothing Then
					_T5consumo_W = TearOff.T5consumo
				End If
				Return _T5consumo_W
			End Get
		End Property

		''' <summary>
		''' Cached t6codigo aggregate.
		''' </summary>
		Public ReadOnly Property T6codigo() As AggregateParameter 
			Get
				If _T6codigo_W Is Nothing Then
					_T6codigo_W = TearOff.T6codigo
				End If
				Return _T6codigo_W
			End Get
		End Property

		''' <summary>
		''' Cached t6consumo aggregate.
		''' </summary>
		Public ReadOnly Property T6consumo() As AggregateParameter 
			Get
				If _T6consumo_W Is Nothing Then
					_T6consumo_W = TearOff.T6consumo
				End If
				Return _T6consumo_W
			End Get
		End Property

		''' <summary>
		''' One slot per column; Nothing means no aggregate was registered for that column through
		''' the cached property since the last reset.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Tipoorden_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Fechaentrega_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _OBSERVACIONES_W As AggregateParameter = Nothing
		Private _SITIOENT_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _Consumotela_W As AggregateParameter = Nothing
		Private _Metrosutilizados_W As AggregateParameter = Nothing
		Private _Campana_W As AggregateParameter = Nothing
		Private _Ordencompra_W As AggregateParameter = Nothing
		Private _T1codigo_W As AggregateParameter = Nothing
		Private _T1consumo_W As AggregateParameter = Nothing
		Private _T2codigo_W As AggregateParameter = Nothing
		Private _T2consumo_W As AggregateParameter = Nothing
		Private _T3codigo_W As AggregateParameter = Nothing
		Private _T3consumo_W As AggregateParameter = Nothing
		Private _T4codigo_W As AggregateParameter = Nothing
		Private _T4consumo_W As AggregateParameter = Nothing
		Private _T5codigo_W As AggregateParameter = Nothing
		Private _T5consumo_W As AggregateParameter = Nothing
		Private _T6codigo_W As AggregateParameter = Nothing
		Private _T6consumo_W As AggregateParameter = Nothing

		''' <summary>
		''' Mirrors WhereClauseReset: the cache and the query's aggregate list are cleared together
		''' so the properties never return a parameter the query has dropped.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Tipoorden_W = Nothing
		_Nit_W = Nothing
		_Mes_W = Nothing
		_FECHACREACION_W = Nothing
		_Fecha_W = Nothing
		_Fechaentrega_W = Nothing
		_Referencia_W = Nothing
		_BODEGA_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Valor_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_OBSERVACIONES_W = Nothing
		_SITIOENT_W = Nothing
		_ZONA_W = Nothing
		_Consumotela_W = Nothing
		_Metrosutilizados_W = Nothing
		_Campana_W = Nothing
		_Ordencompra_W = Nothing
		_T1codigo_W = Nothing
		_T1consumo_W = Nothing
		_T2codigo_W = Nothing
		_T2consumo_W = Nothing
		_T3codigo_W = Nothing
		_T3consumo_W = Nothing
		_T4codigo_W = Nothing
		_T4consumo_W = Nothing
		_T5codigo_W = Nothing
		_T5consumo_W = Nothing
		_T6codigo_W = Nothing
		_T6consumo_W = Nothing
			' Also removes aggregates added through TearOff, which the fields above never held.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Read by TearOffAggregateParameter through its clause reference, allowed because that
		''' class is nested inside this one.
		''' </summary>
		Private _entity As BusinessEntity
	
		''' <summary>
		''' Built once per clause on first use.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter
		''' <summary>
		''' Every cached aggregate property above creates its parameter through this instance.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				if _tearOff Is Nothing then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				return _tearOff
			End Get
		End Property

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Makes a new AggregateParameter on each property read and registers it with the owning
		''' entity's query before returning it, so two reads of one column register two aggregates.
		''' </summary>
		Public class TearOffAggregateParameter

			''' <summary>
			''' Holds the clause only to reach its private entity.
			''' </summary>
			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' Adds another aggregate on "numero" with the Char(12) binding; the returned object is
			''' already registered, so dropping it does not undo the addition.
			''' </summary>
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "tipoorden", VarChar(3).
			''' </summary>
			Public ReadOnly Property Tipoorden() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tipoorden, Parameters.Tipoorden)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "nit", Char(20).
			''' </summary>
			Public ReadOnly Property Nit() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "mes", Char(6).
			''' </summary>
			Public ReadOnly Property Mes() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "FECHACREACION", DateTime.
			''' </summary>
			Public ReadOnly Property FECHACREACION() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "fecha", DateTime.
			''' </summary>
			Public ReadOnly Property Fecha() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "fechaentrega", DateTime.
			''' </summary>
			Public ReadOnly Property Fechaentrega() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fechaentrega, Parameters.Fechaentrega)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "referencia", VarChar(20).
			''' </summary>
			Public ReadOnly Property Referencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Referencia, Parameters.Referencia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "BODEGA", Char(3).
			''' </summary>
			Public ReadOnly Property BODEGA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, Parameters.BODEGA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "anulado", Int.
			''' </summary>
			Public ReadOnly Property Anulado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "espera", Int.
			''' </summary>
			Public ReadOnly Property Espera() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "valor", Decimal.
			''' </summary>
			Public ReadOnly Property Valor() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "CLAVEUSUARIO", Char(8).
			''' </summary>
			Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "OBSERVACIONES", VarChar(4000).
			''' </summary>
			Public ReadOnly Property OBSERVACIONES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "SITIOENT", Char(30).
			''' </summary>
			Public ReadOnly Property SITIOENT() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SITIOENT, Parameters.SITIOENT)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "ZONA", Char(3).
			''' </summary>
			Public ReadOnly Property ZONA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "consumotela", Decimal.
			''' </summary>
			Public ReadOnly Property Consumotela() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consumotela, Parameters.Consumotela)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "metrosutilizados", Decimal.
			''' </summary>
			Public ReadOnly Property Metrosutilizados() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Metrosutilizados, Parameters.Metrosutilizados)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "campana", VarChar(4000).
			''' </summary>
			Public ReadOnly Property Campana() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Campana, Parameters.Campana)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "ordencompra", VarChar(4000).
			''' </summary>
			Public ReadOnly Property Ordencompra() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ordencompra, Parameters.Ordencompra)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t1codigo", VarChar(20).
			''' </summary>
			Public ReadOnly Property T1codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T1codigo, Parameters.T1codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t1consumo", Decimal.
			''' </summary>
			Public ReadOnly Property T1consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T1consumo, Parameters.T1consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t2codigo", VarChar(20).
			''' </summary>
			Public ReadOnly Property T2codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T2codigo, Parameters.T2codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t2consumo", Decimal.
			''' </summary>
			Public ReadOnly Property T2consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T2consumo, Parameters.T2consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t3codigo", VarChar(20).
			''' </summary>
			Public ReadOnly Property T3codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T3codigo, Parameters.T3codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t3consumo", Decimal.
			''' </summary>
			Public ReadOnly Property T3consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T3consumo, Parameters.T3consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t4codigo", VarChar(20).
			''' </summary>
			Public ReadOnly Property T4codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T4codigo, Parameters.T4codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t4consumo", Decimal.
			''' </summary>
			Public ReadOnly Property T4consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T4consumo, Parameters.T4consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t5codigo", VarChar(20).
			''' </summary>
			Public ReadOnly Property T5codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T5codigo, Parameters.T5codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t5consumo", Decimal.
			''' </summary>
			Public ReadOnly Property T5consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T5consumo, Parameters.T5consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t6codigo", VarChar(20).
			''' </summary>
			Public ReadOnly Property T6codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T6codigo, Parameters.T6codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' New aggregate on "t6consumo", Decimal.
			''' </summary>
			Public ReadOnly Property T6consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T6consumo, Parameters.T6consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Set once in the constructor and never replaced.
			''' </summary>
			Private _clause as AggregateClause
		End Class
#End Region	

    End Class	

    ''' <summary>
    ''' Created on first read and reused until FlushData sets it back to Nothing, so aggregates
    ''' chosen on one call stay in place for later calls.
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
    ''' Nothing until Aggregate is first read, and again after FlushData.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Only forwards to the base; no column defaults are set here, so a new row starts with
	''' whatever the base AddNew gives it.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Drops both clause objects before the base flush, so the next Where or Aggregate read builds
	''' a new clause with empty caches; otherwise parameters cached before the flush would be handed
	''' out again.
	''' </summary>
	Public Overrides Sub FlushData()
		' Nulling the clause also drops its tear-off, since the tear-off lives in the clause.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		' The base flush runs last, after this class has forgotten its own cached state.
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Loads every row through the LoadAll stored procedure and returns LoadFromSql's Boolean
	''' unchanged.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' Nothing is passed as the parameter list, as this procedure is called without arguments.
		Dim parameters As ListDictionary = Nothing
		
		
    	' The schema prefix from SchemaStoredProcedure is put in front of the procedure name
    	' inside the brackets, and the command runs as a stored procedure, not as SQL text.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesprodt1_2000LoadAll]", parameters, CommandType.StoredProcedure)
		
	End Function

	''' <summary>
	''' Loads by the single key column numero; the delete command also binds only numero, so both
	''' treat it as the whole key. Overridable so a derived class can change how the lookup is done.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		' Keys of this dictionary are SqlParameter definitions and values are the values to pass
		' for them.
		Dim parameters As ListDictionary = New ListDictionary()
		' The key string is bound as Char(12); ADO.NET sends at most Size characters for a string
		' parameter, so a 14-character key would arrive as its first 12.
		parameters.Add(_ordenesprodt1_2000.Parameters.Numero, Numero)

		
		' Same bracketed, prefixed naming as LoadAll, with the one key parameter.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesprodt1_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Builds the SqlParameter definition for each column. Each read returns a new object because
	''' an SqlParameter can belong to only one parameter collection at a time, and the same
	''' definitions feed where conditions, aggregates, the key load and the save commands. Names
	''' here must match the stored procedures' parameter names.
	''' </summary>
	Protected class Parameters
		
		''' <summary>
		''' Key parameter, Char(12); used by LoadByPrimaryKey, the delete command and
		''' CreateParameters.
		''' </summary>
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(3): a variable-length string of at most 3 characters.
		''' </summary>
		Public Shared ReadOnly Property Tipoorden As SqlParameter
			Get
				Return New SqlParameter("@Tipoorden", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		''' <summary>
		''' Char(20), fixed length.
		''' </summary>
		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
			End Get
		End Property
		
		''' <summary>
		''' Char(6), fixed length.
		''' </summary>
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property
		
		''' <summary>
		''' DateTime with size 0; the type fixes its own storage, as do the Int and Decimal
		''' definitions below.
		''' </summary>
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		''' <summary>
		''' DateTime, size 0.
		''' </summary>
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		''' <summary>
		''' DateTime, size 0.
		''' </summary>
		Public Shared ReadOnly Property Fechaentrega As SqlParameter
			Get
				Return New SqlParameter("@Fechaentrega", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(20).
		''' </summary>
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' Char(3), the same definition as ZONA.
		''' </summary>
		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				Return New SqlParameter("@BODEGA", SqlDbType.Char, 3)
			End Get
		End Property
		
		''' <summary>
		''' Int with size 0; typed as Integer on the Anulado property.
		''' </summary>
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' Int with size 0; typed as Integer on the Espera property.
		''' </summary>
		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal with size 0; no precision or scale is set here.
		''' </summary>
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Char(8).
		''' </summary>
		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(4000); longer strings are cut to 4000 characters when sent.
		''' </summary>
		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		''' <summary>
		''' Char(30).
		''' </summary>
		Public Shared ReadOnly Property SITIOENT As SqlParameter
			Get
				Return New SqlParameter("@SITIOENT", SqlDbType.Char, 30)
			End Get
		End Property
		
		''' <summary>
		''' Char(3).
		''' </summary>
		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, no precision or scale set.
		''' </summary>
		Public Shared ReadOnly Property Consumotela As SqlParameter
			Get
				Return New SqlParameter("@Consumotela", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, no precision or scale set.
		''' </summary>
		Public Shared ReadOnly Property Metrosutilizados As SqlParameter
			Get
				Return New SqlParameter("@Metrosutilizados", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(4000).
		''' </summary>
		Public Shared ReadOnly Property Campana As SqlParameter
			Get
				Return New SqlParameter("@Campana", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(4000).
		''' </summary>
		Public Shared ReadOnly Property Ordencompra As SqlParameter
			Get
				Return New SqlParameter("@Ordencompra", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		''' <summary>
		''' The six codigo parameters below share this VarChar(20) definition.
		''' </summary>
		Public Shared ReadOnly Property T1codigo As SqlParameter
			Get
				Return New SqlParameter("@T1codigo", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' The six consumo parameters below share this Decimal definition with size 0.
		''' </summary>
		Public Shared ReadOnly Property T1consumo As SqlParameter
			Get
				Return New SqlParameter("@T1consumo", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(20).
		''' </summary>
		Public Shared ReadOnly Property T2codigo As SqlParameter
			Get
				Return New SqlParameter("@T2codigo", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' Decimal.
		''' </summary>
		Public Shared ReadOnly Property T2consumo As SqlParameter
			Get
				Return New SqlParameter("@T2consumo", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(20).
		''' </summary>
		Public Shared ReadOnly Property T3codigo As SqlParameter
			Get
				Return New SqlParameter("@T3codigo", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' Decimal.
		''' </summary>
		Public Shared ReadOnly Property T3consumo As SqlParameter
			Get
				Return New SqlParameter("@T3consumo", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(20).
		''' </summary>
		Public Shared ReadOnly Property T4codigo As SqlParameter
			Get
				Return New SqlParameter("@T4codigo", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' Decimal.
		''' </summary>
		Public Shared ReadOnly Property T4consumo As SqlParameter
			Get
				Return New SqlParameter("@T4consumo", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(20).
		''' </summary>
		Public Shared ReadOnly Property T5codigo As SqlParameter
			Get
				Return New SqlParameter("@T5codigo", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' Decimal.
		''' </summary>
		Public Shared ReadOnly Property T5consumo As SqlParameter
			Get
				Return New SqlParameter("@T5consumo", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar(20).
		''' </summary>
		Public Shared ReadOnly Property T6codigo As SqlParameter
			Get
				Return New SqlParameter("@T6codigo", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, the last of the 32 definitions.
		''' </summary>
		Public Shared ReadOnly Property T6consumo As SqlParameter
			Get
				Return New SqlParameter("@T6consumo", SqlDbType.Decimal, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	''' <summary>
	''' Database column names, used as row keys by the typed properties, as SourceColumn in the save
	''' commands and as targets of Where and Aggregate parameters. Most are lower case;
	''' FECHACREACION, BODEGA, CLAVEUSUARIO, OBSERVACIONES, SITIOENT and ZONA stay upper case.
	''' </summary>
	Public Class ColumnNames
		
		''' <summary>
		''' The key column, the only one bound by the delete command and by LoadByPrimaryKey.
		''' </summary>
		Public Const Numero As String = "numero"
		Public Const Tipoorden As String = "tipoorden"
		Public Const Nit As String = "nit"
		Public Const Mes As String = "mes"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const Fecha As String = "fecha"
		Public Const Fechaentrega As String = "fechaentrega"
		Public Const Referencia As String = "referencia"
		Public Const BODEGA As String = "BODEGA"
		Public Const Anulado As String = "anulado"
		Public Const Espera As String = "espera"
		Public Const Valor As String = "valor"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const SITIOENT As String = "SITIOENT"
		Public Const ZONA As String = "ZONA"
		Public Const Consumotela As String = "consumotela"
		Public Const Metrosutilizados As String = "metrosutilizados"
		Public Const Campana As String = "campana"
		Public Const Ordencompra As String = "ordencompra"
		Public Const T1codigo As String = "t1codigo"
		Public Const T1consumo As String = "t1consumo"
		Public Const T2codigo As String = "t2codigo"
		Public Const T2consumo As String = "t2consumo"
		Public Const T3codigo As String = "t3codigo"
		Public Const T3consumo As String = "t3consumo"
		Public Const T4codigo As String = "t4codigo"
		Public Const T4consumo As String = "t4consumo"
		Public Const T5codigo As String = "t5codigo"
		Public Const T5consumo As String = "t5consumo"
		Public Const T6codigo As String = "t6codigo"
		Public Const T6consumo As String = "t6consumo"

		''' <summary>
		''' Maps a column name to its property name through a Hashtable filled on the first call;
		''' for example "t3consumo" gives "T3consumo". The default Hashtable compares keys
		''' case-sensitively, so "T3consumo" passed in is not found and the result is Nothing, as
		''' for any unknown name.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' Filled once, on the first call from anywhere, and reused by every later call because
			' the field is Shared.
			If ht Is Nothing Then
			
				' A plain Hashtable with default comparison, which is what makes the lookup
				' case-sensitive.
				ht = new Hashtable
				
				' Keys are this class's column constants and values the matching PropertyNames
				' constants; for the six upper-case columns key and value are the same string.
				ht(Numero) = _ordenesprodt1_2000.PropertyNames.Numero
				ht(Tipoorden) = _ordenesprodt1_2000.PropertyNames.Tipoorden
				ht(Nit) = _ordenesprodt1_2000.PropertyNames.Nit
				ht(Mes) = _ordenesprodt1_2000.PropertyNames.Mes
				ht(FECHACREACION) = _ordenesprodt1_2000.PropertyNames.FECHACREACION
				ht(Fecha) = _ordenesprodt1_2000.PropertyNames.Fecha
				ht(Fechaentrega) = _ordenesprodt1_2000.PropertyNames.Fechaentrega
				ht(Referencia) = _ordenesprodt1_2000.PropertyNames.Referencia
				ht(BODEGA) = _ordenesprodt1_2000.PropertyNames.BODEGA
				ht(Anulado) = _ordenesprodt1_2000.PropertyNames.Anulado
				ht(Espera) = _ordenesprodt1_2000.PropertyNames.Espera
				ht(Valor) = _ordenesprodt1_2000.PropertyNames.Valor
				ht(CLAVEUSUARIO) = _ordenesprodt1_2000.PropertyNames.CLAVEUSUARIO
				ht(OBSERVACIONES) = _ordenesprodt1_2000.PropertyNames.OBSERVACIONES
				ht(SITIOENT) = _ordenesprodt1_2000.PropertyNames.SITIOENT
				ht(ZONA) = _ordenesprodt1_2000.PropertyNames.ZONA
				ht(Consumotela) = _ordenesprodt1_2000.PropertyNames.Consumotela
				ht(Metrosutilizados) = _ordenesprodt1_2000.PropertyNames.Metrosutilizados
				ht(Campana) = _ordenesprodt1_2000.PropertyNames.Campana
				ht(Ordencompra) = _ordenesprodt1_2000.PropertyNames.Ordencompra
				ht(T1codigo) = _ordenesprodt1_2000.PropertyNames.T1codigo
				ht(T1consumo) = _ordenesprodt1_2000.PropertyNames.T1consumo
				ht(T2codigo) = _ordenesprodt1_2000.PropertyNames.T2codigo
				ht(T2consumo) = _ordenesprodt1_2000.PropertyNames.T2consumo
				ht(T3codigo) = _ordenesprodt1_2000.PropertyNames.T3codigo
				ht(T3consumo) = _ordenesprodt1_2000.PropertyNames.T3consumo
				ht(T4codigo) = _ordenesprodt1_2000.PropertyNames.T4codigo
				ht(T4consumo) = _ordenesprodt1_2000.PropertyNames.T4consumo
				ht(T5codigo) = _ordenesprodt1_2000.PropertyNames.T5codigo
				ht(T5consumo) = _ordenesprodt1_2000.PropertyNames.T5consumo
				ht(T6codigo) = _ordenesprodt1_2000.PropertyNames.T6codigo
				ht(T6consumo) = _ordenesprodt1_2000.PropertyNames.T6consumo
			
			End If
			
			' A missing key gives Nothing from the Hashtable indexer, and CType passes that on as
			' a Nothing string instead of throwing.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared across all instances; Nothing until the first ToPropertyName call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
    End Class	
    
	''' <summary>
	''' Names of the typed properties; each differs from its column name only in capitalisation, for
	''' example property "Metrosutilizados" for column "metrosutilizados".
	''' </summary>
	Public Class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Tipoorden As String = "Tipoorden"
		Public Const Nit As String = "Nit"
		Public Const Mes As String = "Mes"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const Fecha As String = "Fecha"
		Public Const Fechaentrega As String = "Fechaentrega"
		Public Const Referencia As String = "Referencia"
		Public Const BODEGA As String = "BODEGA"
		Public Const Anulado As String = "Anulado"
		Public Const Espera As String = "Espera"
		Public Const Valor As String = "Valor"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const SITIOENT As String = "SITIOENT"
		Public Const ZONA As String = "ZONA"
		Public Const Consumotela As String = "Consumotela"
		Public Const Metrosutilizados As String = "Metrosutilizados"
		Public Const Campana As String = "Campana"
		Public Const Ordencompra As String = "Ordencompra"
		Public Const T1codigo As String = "T1codigo"
		Public Const T1consumo As String = "T1consumo"
		Public Const T2codigo As String = "T2codigo"
		Public Const T2consumo As String = "T2consumo"
		Public Const T3codigo As String = "T3codigo"
		Public Const T3consumo As String = "T3consumo"
		Public Const T4codigo As String = "T4codigo"
		Public Const T4consumo As String = "T4consumo"
		Public Const T5codigo As String = "T5codigo"
		Public Const T5consumo As String = "T5consumo"
		Public Const T6codigo As String = "T6codigo"
		Public Const T6consumo As String = "T6consumo"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName with its own Shared table; "Fechaentrega" gives
		''' "fechaentrega", lookup is case-sensitive, and an unknown name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			' Filled once on the first call and kept for the life of the program.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				' Each entry inverts one line of ColumnNames.ToPropertyName; a new column has to
				' go into both tables, or the two lookups stop being inverses of each other.
				ht(Numero) = _ordenesprodt1_2000.ColumnNames.Numero
				ht(Tipoorden) = _ordenesprodt1_2000.ColumnNames.Tipoorden
				ht(Nit) = _ordenesprodt1_2000.ColumnNames.Nit
				ht(Mes) = _ordenesprodt1_2000.ColumnNames.Mes
				ht(FECHACREACION) = _ordenesprodt1_2000.ColumnNames.FECHACREACION
				ht(Fecha) = _ordenesprodt1_2000.ColumnNames.Fecha
				ht(Fechaentrega) = _ordenesprodt1_2000.ColumnNames.Fechaentrega
				ht(Referencia) = _ordenesprodt1_2000.ColumnNames.Referencia
				ht(BODEGA) = _ordenesprodt1_2000.ColumnNames.BODEGA
				ht(Anulado) = _ordenesprodt1_2000.ColumnNames.Anulado
				ht(Espera) = _ordenesprodt1_2000.ColumnNames.Espera
				ht(Valor) = _ordenesprodt1_2000.ColumnNames.Valor
				ht(CLAVEUSUARIO) = _ordenesprodt1_2000.ColumnNames.CLAVEUSUARIO
				ht(OBSERVACIONES) = _ordenesprodt1_2000.ColumnNames.OBSERVACIONES
				ht(SITIOENT) = _ordenesprodt1_2000.ColumnNames.SITIOENT
				ht(ZONA) = _ordenesprodt1_2000.ColumnNames.ZONA
				ht(Consumotela) = _ordenesprodt1_2000.ColumnNames.Consumotela
				ht(Metrosutilizados) = _ordenesprodt1_2000.ColumnNames.Metrosutilizados
				ht(Campana) = _ordenesprodt1_2000.ColumnNames.Campana
				ht(Ordencompra) = _ordenesprodt1_2000.ColumnNames.Ordencompra
				ht(T1codigo) = _ordenesprodt1_2000.ColumnNames.T1codigo
				ht(T1consumo) = _ordenesprodt1_2000.ColumnNames.T1consumo
				ht(T2codigo) = _ordenesprodt1_2000.ColumnNames.T2codigo
				ht(T2consumo) = _ordenesprodt1_2000.ColumnNames.T2consumo
				ht(T3codigo) = _ordenesprodt1_2000.ColumnNames.T3codigo
				ht(T3consumo) = _ordenesprodt1_2000.ColumnNames.T3consumo
				ht(T4codigo) = _ordenesprodt1_2000.ColumnNames.T4codigo
				ht(T4consumo) = _ordenesprodt1_2000.ColumnNames.T4consumo
				ht(T5codigo) = _ordenesprodt1_2000.ColumnNames.T5codigo
				ht(T5consumo) = _ordenesprodt1_2000.ColumnNames.T5consumo
				ht(T6codigo) = _ordenesprodt1_2000.ColumnNames.T6codigo
				ht(T6consumo) = _ordenesprodt1_2000.ColumnNames.T6consumo
			
			End If
			
			' Nothing for a name not in the table, the same as the column-to-property lookup.
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Separate from the ht in ColumnNames; each nested class has its own Shared field with
		''' this name.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
	End Class
	
	''' <summary>
	''' Names of the s_ string properties, each the property name with "s_" in front, for example
	''' "s_Valor"; callers that bind controls or data by property name can use these.
	''' </summary>
	Public Class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Tipoorden As String = "s_Tipoorden"
		Public Const Nit As String = "s_Nit"
		Public Const Mes As String = "s_Mes"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const Fecha As String = "s_Fecha"
		Public Const Fechaentrega As String = "s_Fechaentrega"
		Public Const Referencia As String = "s_Referencia"
		Public Const BODEGA As String = "s_BODEGA"
		Public Const Anulado As String = "s_Anulado"
		Public Const Espera As String = "s_Espera"
		Public Const Valor As String = "s_Valor"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const SITIOENT As String = "s_SITIOENT"
		Public Const ZONA As String = "s_ZONA"
		Public Const Consumotela As String = "s_Consumotela"
		Public Const Metrosutilizados As String = "s_Metrosutilizados"
		Public Const Campana As String = "s_Campana"
		Public Const Ordencompra As String = "s_Ordencompra"
		Public Const T1codigo As String = "s_T1codigo"
		Public Const T1consumo As String = "s_T1consumo"
		Public Const T2codigo As String = "s_T2codigo"
		Public Const T2consumo As String = "s_T2consumo"
		Public Const T3codigo As String = "s_T3codigo"
		Public Const T3consumo As String = "s_T3consumo"
		Public Const T4codigo As String = "s_T4codigo"
		Public Const T4consumo As String = "s_T4consumo"
		Public Const T5codigo As String = "s_T5codigo"
		Public Const T5consumo As String = "s_T5consumo"
		Public Const T6codigo As String = "s_T6codigo"
		Public Const T6consumo As String = "s_T6consumo"
	End Class
	

#Region "Properties"

    ''' <summary>
    ''' Reads and writes the current row's numero through the base typed accessors, keyed by the
    ''' column constant; how a null column is handled is left to the base, so use s_Numero or
    ''' IsColumnNull where a value may be missing. Overridable, and s_Numero writes through this
    ''' property.
    ''' </summary>
    Public Overridable Property Numero As String
        Get
            Return MyBase.GetString(ColumnNames.Numero)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Numero, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column bound as VarChar(3) when saved.
    ''' </summary>
    Public Overridable Property Tipoorden As String
        Get
            Return MyBase.GetString(ColumnNames.Tipoorden)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Tipoorden, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column bound as Char(20).
    ''' </summary>
    Public Overridable Property Nit As String
        Get
            Return MyBase.GetString(ColumnNames.Nit)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Nit, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column bound as Char(6).
    ''' </summary>
    Public Overridable Property Mes As String
        Get
            Return MyBase.GetString(ColumnNames.Mes)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Mes, Value)
        End Set
    End Property

    ''' <summary>
    ''' DateTime column read with GetDateTime; a null column is best checked first with
    ''' IsColumnNull.
    ''' </summary>
    Public Overridable Property FECHACREACION As DateTime
        Get
            Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
        End Set
    End Property

    ''' <summary>
    ''' DateTime column, also written by s_Fecha.
    ''' </summary>
    Public Overridable Property Fecha As DateTime
        Get
            Return MyBase.GetDateTime(ColumnNames.Fecha)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.Fecha, Value)
        End Set
    End Property

    ''' <summary>
    ''' DateTime column, also written by s_Fechaentrega.
    ''' </summary>
    Public Overridable Property Fechaentrega As DateTime
        Get
            Return MyBase.GetDateTime(ColumnNames.Fechaentrega)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.Fechaentrega, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column bound as VarChar(20).
    ''' </summary>
    Public Overridable Property Referencia As String
        Get
            Return MyBase.GetString(ColumnNames.Referencia)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Referencia, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column bound as Char(3).
    ''' </summary>
    Public Overridable Property BODEGA As String
        Get
            Return MyBase.GetString(ColumnNames.BODEGA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.BODEGA, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column; the save commands bind it as Int.
    ''' </summary>
    Public Overridable Property Anulado As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Anulado)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Anulado, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column; the save commands bind it as Int.
    ''' </summary>
    Public Overridable Property Espera As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Espera)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Espera, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column; the save commands bind it as Decimal without precision or scale.
    ''' </summary>
    Public Overridable Property Valor As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Valor)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Valor, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column bound as Char(8).
    ''' </summary>
    Public Overridable Property CLAVEUSUARIO As String
        Get
            Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column bound as VarChar(4000).
    ''' </summary>
    Public Overridable Property OBSERVACIONES As String
        Get
            Return MyBase.GetString(ColumnNames.OBSERVACIONES)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column bound as Char(30).
    ''' </summary>
    Public Overridable Property SITIOENT As String
        Get
            Return MyBase.GetString(ColumnNames.SITIOENT)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.SITIOENT, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column bound as Char(3).
    ''' </summary>
    Public Overridable Property ZONA As String
        Get
            Return MyBase.GetString(ColumnNames.ZONA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.ZONA, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column.
    ''' </summary>
    Public Overridable Property Consumotela As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Consumotela)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Consumotela, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column.
    ''' </summary>
    Public Overridable Property Metrosutilizados As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Metrosutilizados)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Metrosutilizados, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column bound as VarChar(4000).
    ''' </summary>
    Public Overridable Property Campana As String
        Get
            Return MyBase.GetString(ColumnNames.Campana)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Campana, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column bound as VarChar(4000).
    ''' </summary>
    Public Overridable Property Ordencompra As String
        Get
            Return MyBase.GetString(ColumnNames.Ordencompra)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Ordencompra, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column; each T codigo property pairs with the Decimal T consumo property after it.
    ''' </summary>
    Public Overridable Property T1codigo As String
        Get
            Return MyBase.GetString(ColumnNames.T1codigo)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.T1codigo, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column.
    ''' </summary>
    Public Overridable Property T1consumo As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.T1consumo)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.T1consumo, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column.
    ''' </summary>
    Public Overridable Property T2codigo As String
        Get
            Return MyBase.GetString(ColumnNames.T2codigo)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.T2codigo, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column.
    ''' </summary>
    Public Overridable Property T2consumo As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.T2consumo)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.T2consumo, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column.
    ''' </summary>
    Public Overridable Property T3codigo As String
        Get
            Return MyBase.GetString(ColumnNames.T3codigo)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.T3codigo, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column.
    ''' </summary>
    Public Overridable Property T3consumo As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.T3consumo)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.T3consumo, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column.
    ''' </summary>
    Public Overridable Property T4codigo As String
        Get
            Return MyBase.GetString(ColumnNames.T4codigo)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.T4codigo, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column.
    ''' </summary>
    Public Overridable Property T4consumo As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.T4consumo)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.T4consumo, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column.
    ''' </summary>
    Public Overridable Property T5codigo As String
        Get
            Return MyBase.GetString(ColumnNames.T5codigo)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.T5codigo, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column.
    ''' </summary>
    Public Overridable Property T5consumo As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.T5consumo)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.T5consumo, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column.
    ''' </summary>
    Public Overridable Property T6codigo As String
        Get
            Return MyBase.GetString(ColumnNames.T6codigo)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.T6codigo, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column, the last typed property.
    ''' </summary>
    Public Overridable Property T6consumo As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.T6consumo)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.T6consumo, Value)
        End Set
    End Property

#End Region

#Region "String Properties"

    ''' <summary>
    ''' The empty string stands for database null in both directions: a null column reads as "", and
    ''' assigning "" sets the column null. VB's = treats Nothing as equal to String.Empty, so
    ''' assigning Nothing also sets null, and a real empty numero cannot be stored through this
    ''' property.
    ''' </summary>
    Public Overridable Property s_Numero As String
        Get
            ' Checked first so the base string conversion is never asked to read a null value.
            If Me.IsColumnNull(ColumnNames.Numero) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Numero)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Numero)
            Else
                ' The value returned by SetStringAsString is assigned through the typed Numero
                ' property, so an override of Numero also sees writes made through s_Numero.
                Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule as s_Numero, for tipoorden.
    ''' </summary>
    Public Overridable Property s_Tipoorden As String
        Get
            If Me.IsColumnNull(ColumnNames.Tipoorden) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Tipoorden)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Tipoorden)
            Else
                ' Written through the typed Tipoorden property, so overrides of it run.
                Me.Tipoorden = MyBase.SetStringAsString(ColumnNames.Tipoorden, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule, for nit.
    ''' </summary>
    Public Overridable Property s_Nit As String
        Get
            If Me.IsColumnNull(ColumnNames.Nit) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Nit)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Nit)
            Else
                Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule, for mes.
    ''' </summary>
    Public Overridable Property s_Mes As String
        Get
            If Me.IsColumnNull(ColumnNames.Mes) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Mes)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Mes)
            Else
                Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dates travel as text through GetDateTimeAsString and SetDateTimeAsString; the text format is
    ''' whatever those base methods use, and "" means null rather than a default date.
    ''' </summary>
    Public Overridable Property s_FECHACREACION As String
        Get
            If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
                Return String.Empty
            Else
                Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.FECHACREACION)
            Else
                ' The converted DateTime goes through the typed FECHACREACION property.
                Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same text conversion as s_FECHACREACION, for fecha.
    ''' </summary>
    Public Overridable Property s_Fecha As String
        Get
            If Me.IsColumnNull(ColumnNames.Fecha) Then
                Return String.Empty
            Else
                Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Fecha)
            Else
                Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same text conversion, for fechaentrega.
    ''' </summary>
    Public Overridable Property s_Fechaentrega As String
        Get
            If Me.IsColumnNull(ColumnNames.Fechaentrega) Then
                Return String.Empty
            Else
                Return MyBase.GetDateTimeAsString(ColumnNames.Fechaentrega)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Fechaentrega)
            Else
                Me.Fechaentrega = MyBase.SetDateTimeAsString(ColumnNames.Fechaentrega, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule, for referencia.
    ''' </summary>
    Public Overridable Property s_Referencia As String
        Get
            If Me.IsColumnNull(ColumnNames.Referencia) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Referencia)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Referencia)
            Else
                Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule, for BODEGA.
    ''' </summary>
    Public Overridable Property s_BODEGA As String
        Get
            If Me.IsColumnNull(ColumnNames.BODEGA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.BODEGA)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.BODEGA)
            Else
                Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer column as text: for example "1" is converted by SetIntegerAsString and stored
    ''' through Anulado, while "" makes the column null rather than 0.
    ''' </summary>
    Public Overridable Property s_Anulado As String
        Get
            If Me.IsColumnNull(ColumnNames.Anulado) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Anulado)
            Else
                Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer column as text, same rules as s_Anulado, for espera.
    ''' </summary>
    Public Overridable Property s_Espera As String
        Get
            If Me.IsColumnNull(ColumnNames.Espera) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Espera)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Espera)
            Else
                Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal column as text: "" sets null, anything else is converted by SetDecimalAsString and
    ''' stored through Valor; text it cannot convert is handled by that base method.
    ''' </summary>
    Public Overridable Property s_Valor As String
        Get
            If Me.IsColumnNull(ColumnNames.Valor) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Valor)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Valor)
            Else
                Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule, for CLAVEUSUARIO.
    ''' </summary>
    Public Overridable Property s_CLAVEUSUARIO As String
        Get
            If Me.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
            Else
                Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule, for OBSERVACIONES.
    ''' </summary>
    Public Overridable Property s_OBSERVACIONES As String
        Get
            If Me.IsColumnNull(ColumnNames.OBSERVACIONES) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.OBSERVACIONES)
            Else
                Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule, for SITIOENT.
    ''' </summary>
    Public Overridable Property s_SITIOENT As String
        Get
            If Me.IsColumnNull(ColumnNames.SITIOENT) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.SITIOENT)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.SITIOENT)
            Else
                Me.SITIOENT = MyBase.SetStringAsString(ColumnNames.SITIOENT, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule, for ZONA.
    ''' </summary>
    Public Overridable Property s_ZONA As String
        Get
            If Me.IsColumnNull(ColumnNames.ZONA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.ZONA)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.ZONA)
            Else
                Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal as text, same rules as s_Valor, for consumotela.
    ''' </summary>
    Public Overridable Property s_Consumotela As String
        Get
            If Me.IsColumnNull(ColumnNames.Consumotela) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Consumotela)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Consumotela)
            Else
                Me.Consumotela = MyBase.SetDecimalAsString(ColumnNames.Consumotela, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal as text, for metrosutilizados.
    ''' </summary>
    Public Overridable Property s_Metrosutilizados As String
        Get
            If Me.IsColumnNull(ColumnNames.Metrosutilizados) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Metrosutilizados)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Metrosutilizados)
            Else
                Me.Metrosutilizados = MyBase.SetDecimalAsString(ColumnNames.Metrosutilizados, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule, for campana.
    ''' </summary>
    Public Overridable Property s_Campana As String
        Get
            If Me.IsColumnNull(ColumnNames.Campana) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Campana)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Campana)
            Else
                Me.Campana = MyBase.SetStringAsString(ColumnNames.Campana, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-string rule, for ordencompra.
    ''' </summary>
    Public Overridable Property s_Ordencompra As String
        Get
            If Me.IsColumnNull(ColumnNames.Ordencompra) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Ordencompra)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Ordencompra)
            Else
                Me.Ordencompra = MyBase.SetStringAsString(ColumnNames.Ordencompra, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String as text, for t1codigo; the remaining T properties alternate between string and
    ''' decimal conversions.
    ''' </summary>
    Public Overridable Property s_T1codigo As String
        Get
            If Me.IsColumnNull(ColumnNames.T1codigo) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.T1codigo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T1codigo)
            Else
                Me.T1codigo = MyBase.SetStringAsString(ColumnNames.T1codigo, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal as text, for t1consumo.
    ''' </summary>
    Public Overridable Property s_T1consumo As String
        Get
            If Me.IsColumnNull(ColumnNames.T1consumo) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.T1consumo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T1consumo)
            Else
                Me.T1consumo = MyBase.SetDecimalAsString(ColumnNames.T1consumo, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String, for t2codigo.
    ''' </summary>
    Public Overridable Property s_T2codigo As String
        Get
            If Me.IsColumnNull(ColumnNames.T2codigo) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.T2codigo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T2codigo)
            Else
                Me.T2codigo = MyBase.SetStringAsString(ColumnNames.T2codigo, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal as text, for t2consumo.
    ''' </summary>
    Public Overridable Property s_T2consumo As String
        Get
            If Me.IsColumnNull(ColumnNames.T2consumo) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.T2consumo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T2consumo)
            Else
                Me.T2consumo = MyBase.SetDecimalAsString(ColumnNames.T2consumo, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String, for t3codigo.
    ''' </summary>
    Public Overridable Property s_T3codigo As String
        Get
            If Me.IsColumnNull(ColumnNames.T3codigo) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.T3codigo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T3codigo)
            Else
                Me.T3codigo = MyBase.SetStringAsString(ColumnNames.T3codigo, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal as text, for t3consumo.
    ''' </summary>
    Public Overridable Property s_T3consumo As String
        Get
            If Me.IsColumnNull(ColumnNames.T3consumo) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.T3consumo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T3consumo)
            Else
                Me.T3consumo = MyBase.SetDecimalAsString(ColumnNames.T3consumo, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String, for t4codigo.
    ''' </summary>
    Public Overridable Property s_T4codigo As String
        Get
            If Me.IsColumnNull(ColumnNames.T4codigo) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.T4codigo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T4codigo)
            Else
                Me.T4codigo = MyBase.SetStringAsString(ColumnNames.T4codigo, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal as text, for t4consumo.
    ''' </summary>
    Public Overridable Property s_T4consumo As String
        Get
            If Me.IsColumnNull(ColumnNames.T4consumo) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.T4consumo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T4consumo)
            Else
                Me.T4consumo = MyBase.SetDecimalAsString(ColumnNames.T4consumo, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String, for t5codigo.
    ''' </summary>
    Public Overridable Property s_T5codigo As String
        Get
            If Me.IsColumnNull(ColumnNames.T5codigo) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.T5codigo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T5codigo)
            Else
                Me.T5codigo = MyBase.SetStringAsString(ColumnNames.T5codigo, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal as text, for t5consumo.
    ''' </summary>
    Public Overridable Property s_T5consumo As String
        Get
            If Me.IsColumnNull(ColumnNames.T5consumo) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.T5consumo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T5consumo)
            Else
                Me.T5consumo = MyBase.SetDecimalAsString(ColumnNames.T5consumo, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String, for t6codigo.
    ''' </summary>
    Public Overridable Property s_T6codigo As String
        Get
            If Me.IsColumnNull(ColumnNames.T6codigo) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.T6codigo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T6codigo)
            Else
                Me.T6codigo = MyBase.SetStringAsString(ColumnNames.T6codigo, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal as text, for t6consumo; "" sets null as everywhere in this region.
    ''' </summary>
    Public Overridable Property s_T6consumo As String
        Get
            If Me.IsColumnNull(ColumnNames.T6consumo) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.T6consumo)
            End If
        End Get
        Set(value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.T6consumo)
            Else
                Me.T6consumo = MyBase.SetDecimalAsString(ColumnNames.T6consumo, value)
            End If
        End Set
    End Property


#End Region  

    ''' <summary>
    ''' Supplies the base save with the insert command: the Insert stored procedure with all 32
    ''' columns bound by CreateParameters to the row's current values.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As System.Data.IDbCommand

        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
		' Same bracketed, schema-prefixed naming as the load procedures.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprodt1_2000Insert]"
		
		' Insert and update share one binding routine, so both procedures must accept the same 32
		' parameter names.
		Me.CreateParameters(cmd)

		Return cmd

	End Function
 
	''' <summary>
	''' Binds the same 32 parameters as insert, all from the Current row version, so if numero was
	''' edited the update procedure receives the new numero, not the one the row was loaded with.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As System.Data.IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprodt1_2000Update]"

		Me.CreateParameters(cmd)

		Return cmd
		
	End Function
	
	''' <summary>
	''' Deletes by key alone: numero is the only parameter, matching LoadByPrimaryKey.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As System.Data.IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprodt1_2000Delete]"
		
		Dim p As SqlParameter
		' Add returns the parameter it was given, so p is the new object from Parameters.Numero
		' and the source settings below apply to this command only.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column in the Parameters order; SourceColumn ties each to the row
	''' column of the same name, so at save time every parameter takes its value from the row being
	''' written. A column missing here would not reach the insert or update procedure.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
	
 		Dim p As SqlParameter
		' Parameters.Numero builds a new SqlParameter, so the insert and update commands never
		' share parameter objects.
		p = cmd.Parameters.Add(Parameters.Numero)
		' SourceColumn must equal the row column's name exactly, which is why the ColumnNames
		' constants are used.
		p.SourceColumn = ColumnNames.Numero
		' Current version: the value as the row stands now, edits included.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tipoorden)
		p.SourceColumn = ColumnNames.Tipoorden
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		' Date parameters are bound the same way; their DateTime type comes from the Parameters
		' definition.
		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fechaentrega)
		p.SourceColumn = ColumnNames.Fechaentrega
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		' Int parameters follow; their values come from the row's integer columns.
		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		' Decimal parameters take precision and scale from nowhere in this file, only the type.
		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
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

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Consumotela)
		p.SourceColumn = ColumnNames.Consumotela
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Metrosutilizados)
		p.SourceColumn = ColumnNames.Metrosutilizados
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Campana)
		p.SourceColumn = ColumnNames.Campana
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ordencompra)
		p.SourceColumn = ColumnNames.Ordencompra
		p.SourceVersion = DataRowVersion.Current

		' The twelve T parameters follow in codigo, consumo pairs from T1 to T6.
		p = cmd.Parameters.Add(Parameters.T1codigo)
		p.SourceColumn = ColumnNames.T1codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T1consumo)
		p.SourceColumn = ColumnNames.T1consumo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T2codigo)
		p.SourceColumn = ColumnNames.T2codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T2consumo)
		p.SourceColumn = ColumnNames.T2consumo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T3codigo)
		p.SourceColumn = ColumnNames.T3codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T3consumo)
		p.SourceColumn = ColumnNames.T3consumo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T4codigo)
		p.SourceColumn = ColumnNames.T4codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T4consumo)
		p.SourceColumn = ColumnNames.T4consumo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T5codigo)
		p.SourceColumn = ColumnNames.T5codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T5consumo)
		p.SourceColumn = ColumnNames.T5consumo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T6codigo)
		p.SourceColumn = ColumnNames.T6codigo
		p.SourceVersion = DataRowVersion.Current

		' Last of the 32 bindings; a new column needs a line here as well as in Parameters and
		' ColumnNames.
		p = cmd.Parameters.Add(Parameters.T6consumo)
		p.SourceColumn = ColumnNames.T6consumo
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	
End Class
