' Maps the ordenesprodt2_2000 table onto a MustInherit business entity built on SqlClientEntity.
' Typed and string-form column properties read and write the current row. Nested Where and
' Aggregate clause objects add parameters to the entity's Query. Stored-procedure commands carry
' row values to and from the database. Column names, parameter definitions and property names live
' in the nested ColumnNames, Parameters, PropertyNames and StringPropertyNames classes, and the
' properties, clauses and commands refer to columns through them. The Where and Aggregate objects
' are created lazily on first access and dropped by FlushData, so clause state lasts only until
' the next flush.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so a concrete subclass has to derive from it before an entity can be
''' created. Every column property is Overridable, and the string-form setters route through them,
''' so a subclass override of, say, Cantidad also sees values written through s_Cantidad.
''' </summary>
Public MustInherit Class _ordenesprodt2_2000
	Inherits SqlClientEntity

	''' <summary>
	''' Both values are set to the same table name here and nowhere else in this class. The stored
	''' procedure names in the command and load methods carry the table name as separate literals,
	''' so a rename has to touch those strings as well.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "ordenesprodt2_2000"
		Me.MappingName = "ordenesprodt2_2000"
	End Sub

	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' Drops the cached Where and Aggregate clause objects before the base flush. The next access
	''' to Where or Aggregate then builds new clause objects with empty caches, instead of handing
	''' back WhereParameter or AggregateParameter instances from before the flush.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality conditions for this table's columns. Each column has a cached property that
    ''' adds its condition at most once per clause object, while TearOff hands out a fresh condition
    ''' on every read; both paths add to the Query of the entity passed to the constructor.
    ''' </summary>
    Public Class WhereClause

		''' <summary>
		''' The entity is kept only to reach its Query, so a WhereClause built for one entity always
		''' adds conditions to that entity's query.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created on first use and then reused, so all tear-off reads through one WhereClause
		''' share a single TearOffWhereParameter.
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
		''' Property reads here have a side effect: each one builds a new WhereParameter and adds it
		''' to the query. Reading Where.TearOff.Cantidad twice therefore adds two separate
		''' conditions on cantidad, which lets a caller constrain one column twice, for example as a
		''' lower and an upper bound.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' Every read creates the parameter from a fresh SqlParameter out of Parameters.Numero,
			''' with Equal as its starting operand, then registers it before returning it. The
			''' returned object is the same one the query holds, so later changes the caller makes
			''' to it are the ones the query sees.
			''' </summary>
			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Same pattern as Numero; id is also the only column the delete command sends and the
			''' argument LoadByPrimaryKey takes.
			''' </summary>
			Public ReadOnly Property Id() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Asignacion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Asignacion, Parameters.Asignacion, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Cantidad() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Lote() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Lote, Parameters.Lote, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Rollo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Rollo, Parameters.Rollo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consumo, Parameters.Consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumosubtotal() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consumosubtotal, Parameters.Consumosubtotal, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Subtotal() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Subtotal, Parameters.Subtotal, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property ENSAMBLADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back reference to the owning clause. Through it the tear-off reads the clause's
			''' private _entity field, which VB allows because this class is nested inside
			''' WhereClause.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		#End Region	

		''' <summary>
		''' Cached condition on numero: the first read goes through TearOff, which adds the
		''' parameter to the query, and later reads return that same object without adding again.
		''' Example: reading Where.Numero three times leaves exactly one numero condition in the
		''' query.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				' Nothing here means either never read or cleared by WhereClauseReset; in both
				' cases a new condition is added to the query.
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Id() As WhereParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Asignacion() As WhereParameter 
			Get
				If _Asignacion_W Is Nothing Then
					_Asignacion_W = TearOff.Asignacion
				End If
				Return _Asignacion_W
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

		Public ReadOnly Property Cantidad() As WhereParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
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

		Public ReadOnly Property Lote() As WhereParameter 
			Get
				If _Lote_W Is Nothing Then
					_Lote_W = TearOff.Lote
				End If
				Return _Lote_W
			End Get
		End Property

		Public ReadOnly Property Rollo() As WhereParameter 
			Get
				If _Rollo_W Is Nothing Then
					_Rollo_W = TearOff.Rollo
				End If
				Return _Rollo_W
			End Get
		End Property

		Public ReadOnly Property Consumo() As WhereParameter 
			Get
				If _Consumo_W Is Nothing Then
					_Consumo_W = TearOff.Consumo
				End If
				Return _Consumo_W
			End Get
		End Property

		Public ReadOnly Property Consumosubtotal() As WhereParameter 
			Get
				If _Consumosubtotal_W Is Nothing Then
					_Consumosubtotal_W = TearOff.Consumosubtotal
				End If
				Return _Consumosubtotal_W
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

		Public ReadOnly Property Subtotal() As WhereParameter 
			Get
				If _Subtotal_W Is Nothing Then
					_Subtotal_W = TearOff.Subtotal
				End If
				Return _Subtotal_W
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

		Public ReadOnly Property Ccostos() As WhereParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As WhereParameter 
			Get
				If _ENSAMBLADO_W Is Nothing Then
					_ENSAMBLADO_W = TearOff.ENSAMBLADO
				End If
				Return _ENSAMBLADO_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column, Nothing until the matching property is first read;
		''' WhereClauseReset puts them all back to Nothing.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Id_W As WhereParameter = Nothing
		Private _Asignacion_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Cantidad_W As WhereParameter = Nothing
		Private _UNIDADMEDIDA_W As WhereParameter = Nothing
		Private _Lote_W As WhereParameter = Nothing
		Private _Rollo_W As WhereParameter = Nothing
		Private _Consumo_W As WhereParameter = Nothing
		Private _Consumosubtotal_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Subtotal_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Ccostos_W As WhereParameter = Nothing
		Private _ENSAMBLADO_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached condition and then empties the query's where parameters. Both halves
		''' are needed. Clearing only the caches would leave the old conditions in the query.
		''' Flushing only the query would leave the properties returning parameters the query no
		''' longer holds, so reading Where.Numero afterwards would add nothing.
		''' </summary>
		Public Sub WhereClauseReset()

			_Numero_W = Nothing
			_Id_W = Nothing
			_Asignacion_W = Nothing
			_Referencia_W = Nothing
			_Descripcion_W = Nothing
			_Cantidad_W = Nothing
			_UNIDADMEDIDA_W = Nothing
			_Lote_W = Nothing
			_Rollo_W = Nothing
			_Consumo_W = Nothing
			_Consumosubtotal_W = Nothing
			_Valor_W = Nothing
			_Subtotal_W = Nothing
			_Anulado_W = Nothing
			_Ccostos_W = Nothing
			_ENSAMBLADO_W = Nothing
				' Conditions added through TearOff sit in no cache slot, so this query-level flush
				' is the only step here that reaches them.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Entity whose Query receives every condition; the nested tear-off class also reads it
		''' directly.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class	


    ''' <summary>
    ''' Lazily creates the clause for this entity and keeps it until FlushData sets the field back
    ''' to Nothing; all conditions built through it go to this entity's own Query.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If
	
			Return _whereClause
		End Get
    End Property
	
	Private _whereClause as WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
	''' <summary>
	''' Mirrors WhereClause for aggregate parameters. The cached per-column properties add an
	''' AggregateParameter to the entity's Query at most once per clause object, and TearOff adds a
	''' new one on every read.
	''' </summary>
	Public class AggregateClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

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
		''' Each read builds an AggregateParameter from the column name and a fresh SqlParameter and
		''' adds it to the query. Reading Aggregate.TearOff.Valor twice therefore gives two
		''' independent aggregates over the same column.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
	Public ReadOnly Property Numero() As AggregateParameter
		Get
			' Unlike the where version there is no operand argument; the local is named where even
			' though it holds an aggregate parameter.
			Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
			Me._clause._entity.Query.AddAggregateParameter(where)
			Return where
		End Get
	End Property

	Public ReadOnly Property Id() As AggregateParameter
		Get
			Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
			Me._clause._entity.Query.AddAggregateParameter(where)
			Return where
		End Get
	End Property

	Public ReadOnly Property Asignacion() As AggregateParameter
		Get
			Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Asignacion, Parameters.Asignacion)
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

	Public ReadOnly Property Cantidad() As AggregateParameter
		Get
			Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad, Parameters.Cantidad)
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

	Public ReadOnly Property Lote() As AggregateParameter
		Get
			Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Lote, Parameters.Lote)
			Me._clause._entity.Query.AddAggregateParameter(where)
			Return where
		End Get
	End Property

	Public ReadOnly Property Rollo() As AggregateParameter
		Get
			Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Rollo, Parameters.Rollo)
			Me._clause._entity.Query.AddAggregateParameter(where)
			Return where
		End Get
	End Property

	Public ReadOnly Property Consumo() As AggregateParameter
		Get
			Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consumo, Parameters.Consumo)
			Me._clause._entity.Query.AddAggregateParameter(where)
			Return where
		End Get
	End Property

	Public ReadOnly Property Consumosubtotal() As AggregateParameter
		Get
			Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consumosubtotal, Parameters.Consumosubtotal)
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

	Public ReadOnly Property Subtotal() As AggregateParameter
		Get
			Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Subtotal, Parameters.Subtotal)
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

	Public ReadOnly Property ENSAMBLADO() As AggregateParameter
		Get
			Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
			Me._clause._entity.Query.AddAggregateParameter(where)
			Return where
		End Get
	End Property


			''' <summary>
			''' Back reference used to reach the owning clause's private _entity.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' The first read adds the aggregate through TearOff and later reads return the cached
		''' instance, so the query holds one numero aggregate however often this is read, until
		''' AggregateClauseReset runs.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Asignacion() As AggregateParameter 
			Get
				If _Asignacion_W Is Nothing Then
					_Asignacion_W = TearOff.Asignacion
				End If
				Return _Asignacion_W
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

		Public ReadOnly Property Cantidad() As AggregateParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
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

		Public ReadOnly Property Lote() As AggregateParameter 
			Get
				If _Lote_W Is Nothing Then
					_Lote_W = TearOff.Lote
				End If
				Return _Lote_W
			End Get
		End Property

		Public ReadOnly Property Rollo() As AggregateParameter 
			Get
				If _Rollo_W Is Nothing Then
					_Rollo_W = TearOff.Rollo
				End If
				Return _Rollo_W
			End Get
		End Property

		Public ReadOnly Property Consumo() As AggregateParameter 
			Get
				If _Consumo_W Is Nothing Then
					_Consumo_W = TearOff.Consumo
				End If
				Return _Consumo_W
			End Get
		End Property

		Public ReadOnly Property Consumosubtotal() As AggregateParameter 
			Get
				If _Consumosubtotal_W Is Nothing Then
					_Consumosubtotal_W = TearOff.Consumosubtotal
				End If
				Return _Consumosubtotal_W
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

		Public ReadOnly Property Subtotal() As AggregateParameter 
			Get
				If _Subtotal_W Is Nothing Then
					_Subtotal_W = TearOff.Subtotal
				End If
				Return _Subtotal_W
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

		Public ReadOnly Property ENSAMBLADO() As AggregateParameter 
			Get
				If _ENSAMBLADO_W Is Nothing Then
					_ENSAMBLADO_W = TearOff.ENSAMBLADO
				End If
				Return _ENSAMBLADO_W
			End Get
		End Property

		''' <summary>
		''' Cache slots, one per column, cleared together by AggregateClauseReset.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Id_W As AggregateParameter = Nothing
		Private _Asignacion_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Cantidad_W As AggregateParameter = Nothing
		Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
		Private _Lote_W As AggregateParameter = Nothing
		Private _Rollo_W As AggregateParameter = Nothing
		Private _Consumo_W As AggregateParameter = Nothing
		Private _Consumosubtotal_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Subtotal_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Ccostos_W As AggregateParameter = Nothing
		Private _ENSAMBLADO_W As AggregateParameter = Nothing

		''' <summary>
		''' Same two-step reset as WhereClauseReset: the cached slots are cleared and then the
		''' query's aggregate parameters are flushed, so neither stale cache entries nor stale query
		''' entries survive.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Id_W = Nothing
		_Asignacion_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Cantidad_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_Lote_W = Nothing
		_Rollo_W = Nothing
		_Consumo_W = Nothing
		_Consumosubtotal_W = Nothing
		_Valor_W = Nothing
		_Subtotal_W = Nothing
		_Anulado_W = Nothing
		_Ccostos_W = Nothing
		_ENSAMBLADO_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
	End Class	


    ''' <summary>
    ''' Lazily built like Where, and likewise discarded by FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause

		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If
	
			Return _aggregateClause
		End Get

    End Property

	Private _aggregateClause as AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Builds the stored-procedure insert command. The bracketed name is the SchemaStoredProcedure
	''' prefix followed by the insert procedure name, and the command carries all sixteen column
	''' parameters bound to the current row values.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprodt2_2000Insert]"
	
		CreateParameters(cmd)
		
		Dim p As SqlParameter
		' Parameters.Id returns a new SqlParameter, used here only for its name @Id to find the
		' parameter CreateParameters already added. This lookup must follow that call, or no
		' parameter by that name would exist yet.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		' As an output parameter, the value the procedure assigns to @Id comes back on the
		' command. Because its SourceColumn is id, that value can be copied into the id column of
		' the inserted row.
		p.Direction = ParameterDirection.Output

	
		Return cmd
	
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprodt2_2000Update]"
	
		CreateParameters(cmd)
		
		Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprodt2_2000Delete]"
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current
	
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column in table order, each a fresh SqlParameter from Parameters, so
	''' no SqlParameter object is shared between commands. ADO.NET refuses to add a parameter that
	''' already belongs to another command's collection.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' SourceColumn ties each parameter to its DataTable column. DataRowVersion.Current selects
		' the edited value rather than the value originally loaded.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Asignacion)
		p.SourceColumn = ColumnNames.Asignacion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cantidad)
		p.SourceColumn = ColumnNames.Cantidad
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
		p.SourceColumn = ColumnNames.UNIDADMEDIDA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Lote)
		p.SourceColumn = ColumnNames.Lote
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Rollo)
		p.SourceColumn = ColumnNames.Rollo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Consumo)
		p.SourceColumn = ColumnNames.Consumo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Consumosubtotal)
		p.SourceColumn = ColumnNames.Consumosubtotal
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Subtotal)
		p.SourceColumn = ColumnNames.Subtotal
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ccostos)
		p.SourceColumn = ColumnNames.Ccostos
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
		p.SourceColumn = ColumnNames.ENSAMBLADO
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	''' <summary>
	''' Loads every row the LoadAll procedure returns. No parameters are passed, and the Boolean
	''' result is whatever the base LoadFromSql reports.
	''' </summary>
	Public function LoadAll() As Boolean
	
		Dim params As ListDictionary = Nothing
		
	
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesprodt2_2000LoadAll]", params, CommandType.StoredProcedure)

	End function

	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		Dim params As ListDictionary = New ListDictionary()
		' The dictionary key is a SqlParameter carrying the name, type and size, and the value is
		' the id itself.
		params.Add(Parameters.Id, Id)
	

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesprodt2_2000LoadByPrimaryKey]", params, CommandType.StoredProcedure)
		
	End Function

	#Region "Parameters"
	''' <summary>
	''' Each shared property builds a new SqlParameter on every access, with the column's parameter
	''' name, SQL type and size. Callers can add the result to any command's collection without
	''' clashing with other commands.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' For character parameters the size bounds how many characters are sent, so a
				' longer value is cut to this length rather than rejected; here the limit is 12.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Size 0 on an Int parameter has no effect, since the type fixes its own width.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Asignacion As SqlParameter
			Get
				Return New SqlParameter("@Asignacion", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 50)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 1000)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cantidad As SqlParameter
			Get
				Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
			Get
				Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
			End Get
		End Property
		
		Public Shared ReadOnly Property Lote As SqlParameter
			Get
				Return New SqlParameter("@Lote", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Rollo As SqlParameter
			Get
				' Rollo allows up to 4000 characters, the largest text size in this class, ahead
				' of Descripcion at 1000.
				Return New SqlParameter("@Rollo", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property Consumo As SqlParameter
			Get
				Return New SqlParameter("@Consumo", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Consumosubtotal As SqlParameter
			Get
				Return New SqlParameter("@Consumosubtotal", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Subtotal As SqlParameter
			Get
				Return New SqlParameter("@Subtotal", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ccostos As SqlParameter
			Get
				Return New SqlParameter("@Ccostos", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
			Get
				Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
			End Get
		End Property
		
	End Class
	#End Region
	
	#Region "ColumnNames"
	''' <summary>
	''' Database column names, used as keys for row access, as parameter source columns and in where
	''' and aggregate parameters. Most are lower case, but UNIDADMEDIDA and ENSAMBLADO keep upper
	''' case, so for those two the column name and property name are the same string.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Id As String = "id"
		Public Const Asignacion As String = "asignacion"
		Public Const Referencia As String = "referencia"
		Public Const Descripcion As String = "descripcion"
		Public Const Cantidad As String = "cantidad"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const Lote As String = "lote"
		Public Const Rollo As String = "rollo"
		Public Const Consumo As String = "consumo"
		Public Const Consumosubtotal As String = "consumosubtotal"
		Public Const Valor As String = "valor"
		Public Const Subtotal As String = "subtotal"
		Public Const Anulado As String = "anulado"
		Public Const Ccostos As String = "ccostos"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"

		''' <summary>
		''' Column-to-property map, built on the first ToPropertyName call and shared by all
		''' instances afterwards.
		''' </summary>
		Shared Private ht as Hashtable = nothing
		
		''' <summary>
		''' Translates a column name to its property name through the shared table. The default
		''' Hashtable compares keys case-sensitively, so ToPropertyName("numero") returns "Numero"
		''' but ToPropertyName("Numero") finds no entry.
		''' </summary>
		Public Shared Function ToPropertyName(ByVal columnName as String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Numero) = "Numero"
				ht(Id) = "Id"
				ht(Asignacion) = "Asignacion"
				ht(Referencia) = "Referencia"
				ht(Descripcion) = "Descripcion"
				ht(Cantidad) = "Cantidad"
				' Uses the constant as the value too, which gives the right property name only
				' because this column's name and property name are spelled identically.
				ht(UNIDADMEDIDA) = UNIDADMEDIDA
				ht(Lote) = "Lote"
				ht(Rollo) = "Rollo"
				ht(Consumo) = "Consumo"
				ht(Consumosubtotal) = "Consumosubtotal"
				ht(Valor) = "Valor"
				ht(Subtotal) = "Subtotal"
				ht(Anulado) = "Anulado"
				ht(Ccostos) = "Ccostos"
				ht(ENSAMBLADO) = ENSAMBLADO

			End If
			
			' Indexing a Hashtable with a missing key yields Nothing rather than throwing, and
			' CType passes that through, so an unknown name comes back as Nothing.
			Return CType(ht(columnName), String)

		End Function
	
	End Class	
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names of the typed accessors; ToColumnName is the reverse of
	''' ColumnNames.ToPropertyName.
	''' </summary>
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Id As String = "Id"
		Public Const Asignacion As String = "Asignacion"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Cantidad As String = "Cantidad"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const Lote As String = "Lote"
		Public Const Rollo As String = "Rollo"
		Public Const Consumo As String = "Consumo"
		Public Const Consumosubtotal As String = "Consumosubtotal"
		Public Const Valor As String = "Valor"
		Public Const Subtotal As String = "Subtotal"
		Public Const Anulado As String = "Anulado"
		Public Const Ccostos As String = "Ccostos"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"

		Shared Private ht as Hashtable = nothing
		
		''' <summary>
		''' Same lazy, case-sensitive lookup in the other direction: ToColumnName("Cantidad") gives
		''' "cantidad", while an unknown or differently cased name gives Nothing.
		''' </summary>
		Public Shared Function ToColumnName(ByVal propertyName as String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Numero) = "numero"
				ht(Id) = "id"
				ht(Asignacion) = "asignacion"
				ht(Referencia) = "referencia"
				ht(Descripcion) = "descripcion"
				ht(Cantidad) = "cantidad"
				ht(UNIDADMEDIDA) = "UNIDADMEDIDA"
				ht(Lote) = "lote"
				ht(Rollo) = "rollo"
				ht(Consumo) = "consumo"
				ht(Consumosubtotal) = "consumosubtotal"
				ht(Valor) = "valor"
				ht(Subtotal) = "subtotal"
				ht(Anulado) = "anulado"
				ht(Ccostos) = "ccostos"
				ht(ENSAMBLADO) = "ENSAMBLADO"

			End If
			
			Return CType(ht(propertyName), String)

		End Function
	
	End Class	
	#End Region		
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string-form properties, one per column, each spelled as in PropertyNames
	''' with an s_ prefix; no lookup table is kept for them.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Id As String = "s_Id"
		Public Const Asignacion As String = "s_Asignacion"
		Public Const Referencia As String = "s_Referencia"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Cantidad As String = "s_Cantidad"
		Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
		Public Const Lote As String = "s_Lote"
		Public Const Rollo As String = "s_Rollo"
		Public Const Consumo As String = "s_Consumo"
		Public Const Consumosubtotal As String = "s_Consumosubtotal"
		Public Const Valor As String = "s_Valor"
		Public Const Subtotal As String = "s_Subtotal"
		Public Const Anulado As String = "s_Anulado"
		Public Const Ccostos As String = "s_Ccostos"
		Public Const ENSAMBLADO As String = "s_ENSAMBLADO"

	End Class	
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessors read and write the current row through the base helpers, keyed by
		''' ColumnNames constants. Null handling is left to those helpers, whereas the s_ properties
		''' below test IsColumnNull first.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable Property Id As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Asignacion As String
			Get
				Return MyBase.GetString(ColumnNames.Asignacion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Asignacion, Value)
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

		''' <summary>
		''' Cantidad, Consumo, Consumosubtotal, Valor and Subtotal are the Decimal columns, matching
		''' the Decimal parameters in Parameters and the GetDecimalAsString helpers in their string
		''' forms.
		''' </summary>
		Public Overridable Property Cantidad As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidad)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Cantidad, Value)
			End Set
		End Property

		Public Overridable Property UNIDADMEDIDA As String
			Get
				Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
			End Set
		End Property

		Public Overridable Property Lote As String
			Get
				Return MyBase.GetString(ColumnNames.Lote)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Lote, Value)
			End Set
		End Property

		Public Overridable Property Rollo As String
			Get
				Return MyBase.GetString(ColumnNames.Rollo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Rollo, Value)
			End Set
		End Property

		Public Overridable Property Consumo As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Consumo)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Consumo, Value)
			End Set
		End Property

		Public Overridable Property Consumosubtotal As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Consumosubtotal)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Consumosubtotal, Value)
			End Set
		End Property

		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property Subtotal As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Subtotal)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Subtotal, Value)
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

		Public Overridable Property ENSAMBLADO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String form of Numero: a null column reads as an empty string, and writing an empty
		''' string stores null, so a null value survives a read-then-write round trip through this
		''' property.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				' VB's string = operator treats Nothing as equal to an empty string, so assigning
				' Nothing also sets the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' Non-empty text goes to the base SetStringAsString, and its return value is
					' assigned through the typed Numero setter, so a subclass override of Numero
					' also runs for writes made here.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property
	
		''' <summary>
		''' Id as text: GetIntegerAsString formats the stored integer, and the setter hands
		''' non-empty text to SetIntegerAsString, whose Integer result is written through the Id
		''' property. What happens to text that is not a number is decided by that base helper.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property
	
		Public Overridable Property s_Asignacion As String
			Get
				If Me.IsColumnNull(ColumnNames.Asignacion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Asignacion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Asignacion)
				Else
					Me.Asignacion = MyBase.SetStringAsString(ColumnNames.Asignacion, Value)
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
					Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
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
					Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
				End If
			End Set
		End Property
	
		''' <summary>
		''' Example: s_Cantidad = "" leaves cantidad null, and s_Cantidad then reads "". s_Cantidad
		''' = "12.5" passes the text to SetDecimalAsString, and the Decimal it returns is stored
		''' through Cantidad.
		''' </summary>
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
					Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, Value)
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
					Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
				End If
			End Set
		End Property
	
		Public Overridable Property s_Lote As String
			Get
				If Me.IsColumnNull(ColumnNames.Lote) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Lote)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Lote)
				Else
					Me.Lote = MyBase.SetStringAsString(ColumnNames.Lote, Value)
				End If
			End Set
		End Property
	
		Public Overridable Property s_Rollo As String
			Get
				If Me.IsColumnNull(ColumnNames.Rollo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Rollo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Rollo)
				Else
					Me.Rollo = MyBase.SetStringAsString(ColumnNames.Rollo, Value)
				End If
			End Set
		End Property
	
		Public Overridable Property s_Consumo As String
			Get
				If Me.IsColumnNull(ColumnNames.Consumo) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Consumo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consumo)
				Else
					Me.Consumo = MyBase.SetDecimalAsString(ColumnNames.Consumo, Value)
				End If
			End Set
		End Property
	
		Public Overridable Property s_Consumosubtotal As String
			Get
				If Me.IsColumnNull(ColumnNames.Consumosubtotal) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Consumosubtotal)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consumosubtotal)
				Else
					Me.Consumosubtotal = MyBase.SetDecimalAsString(ColumnNames.Consumosubtotal, Value)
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
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
				End If
			End Set
		End Property
	
		Public Overridable Property s_Subtotal As String
			Get
				If Me.IsColumnNull(ColumnNames.Subtotal) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Subtotal)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Subtotal)
				Else
					Me.Subtotal = MyBase.SetDecimalAsString(ColumnNames.Subtotal, Value)
				End If
			End Set
		End Property
	
		''' <summary>
		''' Integer column, so reads and writes go through the integer text helpers; an empty string
		''' again means null rather than zero.
		''' </summary>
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
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property
	
		Public Overridable Property s_Ccostos As String
			Get
				If Me.IsColumnNull(ColumnNames.Ccostos) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Ccostos)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Ccostos)
				Else
					Me.Ccostos = MyBase.SetStringAsString(ColumnNames.Ccostos, Value)
				End If
			End Set
		End Property
	
		''' <summary>
		''' Like the other string forms, this one keeps a null column (empty text) apart from a
		''' stored 0, which the plain Integer value of ENSAMBLADO cannot represent.
		''' </summary>
		Public Overridable Property s_ENSAMBLADO As String
			Get
				If Me.IsColumnNull(ColumnNames.ENSAMBLADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ENSAMBLADO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ENSAMBLADO)
				Else
					Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
				End If
			End Set
		End Property


	#End Region  	

End Class
