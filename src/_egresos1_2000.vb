' Maps the egresos1_2000 table to an entity on the SqlClientEntity base from MyGeneration.dOOdads,
' reading rows through the LoadAll and LoadByPrimaryKey stored procedures and writing them through
' insert, update and delete procedures. The insert, update and delete commands get their
' parameters from CreateParameters or GetDeleteCommand, and each parameter is bound to a row
' column via SourceColumn. Typed properties read and write columns by the constants in
' ColumnNames, and the s_ properties wrap them as strings in which an empty string stands for a
' null column. The Where and Aggregate clauses share the entity's Query object: reading a column
' property on either adds a parameter to that query. WhereClauseReset, AggregateClauseReset and
' FlushData drop the cached parameter objects, so later reads build new ones.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads


''' <summary>
''' Declared MustInherit, so only a subclass can be created; every column property below is
''' Overridable, so a subclass can replace how a single column is read or written.
''' </summary>
Public MustInherit Class _egresos1_2000
    Inherits SqlClientEntity

	''' <summary>
	''' Sets the query source and the mapping name to the same table name; a subclass constructor
	''' runs this before its own body, so both are set before any load or save.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "egresos1_2000"
		Me.MappingName = "egresos1_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters on the entity's Query. A column property here adds its condition
    ''' once and then returns the same cached parameter until WhereClauseReset runs. Going through
    ''' TearOff instead adds a new condition on every read.
    ''' </summary>
    Public Class WhereClause

		''' <summary>
		''' The entity is held so that the tear-off getters can reach its Query through this clause;
		''' the clause never changes which entity it serves.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created on first read and then reused; it holds nothing but the back reference to this
		''' clause, so one instance per clause is enough.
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
        ''' Each getter here builds a new WhereParameter with the Equal operand and registers it on
        ''' the query before returning it, so reading the same property twice adds two separate
        ''' conditions on that column.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub

			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' Registration happens inside the getter, so merely reading this property
					' changes the query, even when the returned object is discarded.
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

			Public ReadOnly Property Espera() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					' Same pattern for the DateTime column fecha; the filter compares for
					' equality, so it matches only rows whose stored value equals the given date
					' and time exactly.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fechacobro() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fechacobro, Parameters.Fechacobro, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Opciones() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Opciones, Parameters.Opciones, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					' Builds the filter for the Decimal column valor; like every tear-off getter,
					' it is added to the query at once.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cheque() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cheque, Parameters.Cheque, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Formapago() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Formapago, Parameters.Formapago, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Banco() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Banco, Parameters.Banco, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					' FECHACREACION is one of the columns whose database name is upper case, so
					' here the column name and the property name are the same string.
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

			Public ReadOnly Property PERIODO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PERIODO, Parameters.PERIODO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
				Get
					' Builds a VarChar(12) equality filter on NUM_DOC_ESPERA and adds it to the
					' query.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ELABORO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ELABORO, Parameters.ELABORO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property AUTORIZO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.AUTORIZO, Parameters.AUTORIZO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property REVISO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.REVISO, Parameters.REVISO, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property DOCUMENTO() As WhereParameter
				Get
					' DOCUMENTO is the last tear-off column; a column added to the table needs a
					' getter here, a cached property below, a field, a line in WhereClauseReset
					' and a Parameters entry.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Back reference to the owning clause; through it, every getter reaches _entity.Query,
			''' so all tear-offs of one clause feed the same query.
			''' </summary>
			Private _clause As WhereClause
		End Class
#End Region 'TearOff's

		''' <summary>
		''' On the first read, takes a parameter from TearOff.Numero, which also adds it to the
		''' query, and keeps it in _Numero_W. Later reads return that same object. Example: reading
		''' Where.Numero twice adds one condition, while reading Where.TearOff.Numero twice adds
		''' two.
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
		''' Same caching for mes: one condition per clause until WhereClauseReset clears _Mes_W.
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

		Public ReadOnly Property Espera() As WhereParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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

		Public ReadOnly Property Fechacobro() As WhereParameter 
			Get
				If _Fechacobro_W Is Nothing Then
					_Fechacobro_W = TearOff.Fechacobro
				End If
				Return _Fechacobro_W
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

		Public ReadOnly Property Opciones() As WhereParameter 
			Get
				If _Opciones_W Is Nothing Then
					_Opciones_W = TearOff.Opciones
				End If
				Return _Opciones_W
			End Get
		End Property

		''' <summary>
		''' The cached Valor filter; code that sets its value twice changes the same parameter
		''' object rather than adding a second condition.
		''' </summary>
		Public ReadOnly Property Valor() As WhereParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		Public ReadOnly Property Cheque() As WhereParameter 
			Get
				If _Cheque_W Is Nothing Then
					_Cheque_W = TearOff.Cheque
				End If
				Return _Cheque_W
			End Get
		End Property

		Public ReadOnly Property Formapago() As WhereParameter 
			Get
				If _Formapago_W Is Nothing Then
					_Formapago_W = TearOff.Formapago
				End If
				Return _Formapago_W
			End Get
		End Property

		Public ReadOnly Property Banco() As WhereParameter 
			Get
				If _Banco_W Is Nothing Then
					_Banco_W = TearOff.Banco
				End If
				Return _Banco_W
			End Get
		End Property

		''' <summary>
		''' Caches the FECHACREACION filter in the same way as the other columns.
		''' </summary>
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

		Public ReadOnly Property PERIODO() As WhereParameter 
			Get
				If _PERIODO_W Is Nothing Then
					_PERIODO_W = TearOff.PERIODO
				End If
				Return _PERIODO_W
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

		Public ReadOnly Property ELABORO() As WhereParameter 
			Get
				If _ELABORO_W Is Nothing Then
					_ELABORO_W = TearOff.ELABORO
				End If
				Return _ELABORO_W
			End Get
		End Property

		Public ReadOnly Property AUTORIZO() As WhereParameter 
			Get
				If _AUTORIZO_W Is Nothing Then
					_AUTORIZO_W = TearOff.AUTORIZO
				End If
				Return _AUTORIZO_W
			End Get
		End Property

		Public ReadOnly Property REVISO() As WhereParameter 
			Get
				If _REVISO_W Is Nothing Then
					_REVISO_W = TearOff.REVISO
				End If
				Return _REVISO_W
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
		''' Last cached property; its field is cleared in WhereClauseReset like the others.
		''' </summary>
		Public ReadOnly Property DOCUMENTO() As WhereParameter 
			Get
				If _DOCUMENTO_W Is Nothing Then
					_DOCUMENTO_W = TearOff.DOCUMENTO
				End If
				Return _DOCUMENTO_W
			End Get
		End Property

		''' <summary>
		''' One cache field per column. Each is Nothing until its property is first read, and again
		''' after WhereClauseReset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Fechacobro_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Opciones_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Cheque_W As WhereParameter = Nothing
		Private _Formapago_W As WhereParameter = Nothing
		Private _Banco_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _PERIODO_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ELABORO_W As WhereParameter = Nothing
		Private _AUTORIZO_W As WhereParameter = Nothing
		Private _REVISO_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _DOCUMENTO_W As WhereParameter = Nothing

		''' <summary>
		''' Clears all 22 caches and then empties the query's where parameters; both steps are
		''' needed. Clearing only the caches would leave the old conditions in the query. Flushing
		''' only the query would leave the caches returning parameters that the query no longer
		''' holds, so setting their values would filter nothing.
		''' </summary>
		Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Fecha_W = Nothing
		_Fechacobro_W = Nothing
		_Nit_W = Nothing
		_Opciones_W = Nothing
		_Valor_W = Nothing
		_Cheque_W = Nothing
		_Formapago_W = Nothing
		_Banco_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_PERIODO_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ELABORO_W = Nothing
		_AUTORIZO_W = Nothing
		_REVISO_W = Nothing
		_ZONA_W = Nothing
		_DOCUMENTO_W = Nothing
			' Runs after the caches are cleared; from here on, the next read of any column
			' property registers a new parameter on the emptied query.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives every parameter built by this clause.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' Lazily created by the TearOff property; it is not cleared by WhereClauseReset, since it
		''' holds no per-query state.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
    End Class	

	''' <summary>
	''' Created on first read with this entity as owner. FlushData sets _whereClause to Nothing, so
	''' the next read after a flush builds a new clause whose caches are all empty.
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
	''' Shared by all readers of Where on this entity until FlushData discards it.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Parallel to WhereClause, but it builds AggregateParameter objects and registers them with
    ''' AddAggregateParameter. Cached properties add each column once, while TearOff adds again on
    ''' every read.
    ''' </summary>
    Public Class AggregateClause

		''' <summary>
		''' Stores the owning entity; all aggregate parameters end up on its Query.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Built once per clause and reused; it keeps only the reference back to this clause.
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
		''' Each getter creates a new AggregateParameter for its column and registers it with the
		''' query right away. The local is named where here too, but it holds an aggregate
		''' parameter.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Numero() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					' Adding happens on every read, so reading TearOff.Numero twice puts two
					' aggregate entries for numero on the query.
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

			Public ReadOnly Property Espera() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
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

			Public ReadOnly Property Fechacobro() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fechacobro, Parameters.Fechacobro)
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

			Public ReadOnly Property Opciones() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Opciones, Parameters.Opciones)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As AggregateParameter
				Get
					' Aggregate entry for the Decimal column valor, registered as soon as the
					' property is read.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cheque() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cheque, Parameters.Cheque)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Formapago() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Formapago, Parameters.Formapago)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Banco() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Banco, Parameters.Banco)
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

			Public ReadOnly Property PERIODO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PERIODO, Parameters.PERIODO)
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

			Public ReadOnly Property ELABORO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ELABORO, Parameters.ELABORO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property AUTORIZO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.AUTORIZO, Parameters.AUTORIZO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property REVISO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REVISO, Parameters.REVISO)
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

			Public ReadOnly Property DOCUMENTO() As AggregateParameter
				Get
					' Last aggregate tear-off; it follows the same build-register-return sequence
					' as the others.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Back reference through which the getters reach _clause._entity.Query.
			''' </summary>
			Private _clause As AggregateClause
		End Class
#End Region	

		''' <summary>
		''' Returns the cached aggregate parameter for numero; the first read takes it from TearOff,
		''' which registers it, and later reads reuse it until AggregateClauseReset.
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

		Public ReadOnly Property Espera() As AggregateParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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

		Public ReadOnly Property Fechacobro() As AggregateParameter 
			Get
				If _Fechacobro_W Is Nothing Then
					_Fechacobro_W = TearOff.Fechacobro
				End If
				Return _Fechacobro_W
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

		Public ReadOnly Property Opciones() As AggregateParameter 
			Get
				If _Opciones_W Is Nothing Then
					_Opciones_W = TearOff.Opciones
				End If
				Return _Opciones_W
			End Get
		End Property

		''' <summary>
		''' Cached aggregate for valor; repeated reads do not add further entries to the query.
		''' </summary>
		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		Public ReadOnly Property Cheque() As AggregateParameter 
			Get
				If _Cheque_W Is Nothing Then
					_Cheque_W = TearOff.Cheque
				End If
				Return _Cheque_W
			End Get
		End Property

		Public ReadOnly Property Formapago() As AggregateParameter 
			Get
				If _Formapago_W Is Nothing Then
					_Formapago_W = TearOff.Formapago
				End If
				Return _Formapago_W
			End Get
		End Property

		Public ReadOnly Property Banco() As AggregateParameter 
			Get
				If _Banco_W Is Nothing Then
					_Banco_W = TearOff.Banco
				End If
				Return _Banco_W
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

		Public ReadOnly Property PERIODO() As AggregateParameter 
			Get
				If _PERIODO_W Is Nothing Then
					_PERIODO_W = TearOff.PERIODO
				End If
				Return _PERIODO_W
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

		Public ReadOnly Property ELABORO() As AggregateParameter 
			Get
				If _ELABORO_W Is Nothing Then
					_ELABORO_W = TearOff.ELABORO
				End If
				Return _ELABORO_W
			End Get
		End Property

		Public ReadOnly Property AUTORIZO() As AggregateParameter 
			Get
				If _AUTORIZO_W Is Nothing Then
					_AUTORIZO_W = TearOff.AUTORIZO
				End If
				Return _AUTORIZO_W
			End Get
		End Property

		Public ReadOnly Property REVISO() As AggregateParameter 
			Get
				If _REVISO_W Is Nothing Then
					_REVISO_W = TearOff.REVISO
				End If
				Return _REVISO_W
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
		''' Cached aggregate for DOCUMENTO; it is cleared together with the others by
		''' AggregateClauseReset.
		''' </summary>
		Public ReadOnly Property DOCUMENTO() As AggregateParameter 
			Get
				If _DOCUMENTO_W Is Nothing Then
					_DOCUMENTO_W = TearOff.DOCUMENTO
				End If
				Return _DOCUMENTO_W
			End Get
		End Property

		''' <summary>
		''' One cache per column, starting as Nothing; the names match those in WhereClause, but
		''' these fields hold AggregateParameter objects.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Fechacobro_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Opciones_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Cheque_W As AggregateParameter = Nothing
		Private _Formapago_W As AggregateParameter = Nothing
		Private _Banco_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _PERIODO_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ELABORO_W As AggregateParameter = Nothing
		Private _AUTORIZO_W As AggregateParameter = Nothing
		Private _REVISO_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _DOCUMENTO_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears every aggregate cache and then flushes the query's aggregate parameters. Doing
		''' both keeps the caches and the query in step, for the same reason as in WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Fecha_W = Nothing
		_Fechacobro_W = Nothing
		_Nit_W = Nothing
		_Opciones_W = Nothing
		_Valor_W = Nothing
		_Cheque_W = Nothing
		_Formapago_W = Nothing
		_Banco_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_PERIODO_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
		_ELABORO_W = Nothing
		_AUTORIZO_W = Nothing
		_REVISO_W = Nothing
		_ZONA_W = Nothing
		_DOCUMENTO_W = Nothing
			' After this, reading a column property on Aggregate registers a new entry on the
			' emptied aggregate list.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Entity whose Query collects the aggregate parameters.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	

	''' <summary>
	''' Lazily builds the aggregate clause for this entity; FlushData resets _aggregateClause, so
	''' the next read starts with empty caches.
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
	''' Holds the clause between reads; it is Nothing until the first read and again after
	''' FlushData.
	''' </summary>
	Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Builds the insert command as a stored procedure call and fills it with one parameter for
	''' each of the 22 columns via CreateParameters. The base class gets it back as an IDbCommand.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
		Dim cmd As New SqlCommand
			cmd.CommandType = CommandType.StoredProcedure
			' The name is built as an opening bracket, then SchemaStoredProcedure, then the fixed
			' procedure name and a closing bracket, so any prefix ends up inside the brackets.
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_egresos1_2000Insert]"
	
		CreateParameters(cmd)
	
		Return cmd
	End Function
	
	''' <summary>
	''' Uses the same full parameter set as the insert, including Numero. Because every parameter
	''' reads the Current row version, a changed Numero is sent with its new value, not the value
	''' originally loaded.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
		Dim cmd As New SqlCommand
			cmd.CommandType = CommandType.StoredProcedure
			' The update procedure name is built the same way as the insert's, with the schema
			' prefix inside the brackets.
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_egresos1_2000Update]"
	
		CreateParameters(cmd)
	
		Return cmd
	End Function
	
	''' <summary>
	''' Only the key column is sent to the delete procedure, so the procedure learns which row to
	''' remove from Numero alone.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		Dim cmd As New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_egresos1_2000Delete]"
	
		Dim p As SqlParameter
				' A new "@Numero" Char(12) parameter from the Parameters class is added and bound
				' to the numero column of the row being deleted.
				p = cmd.Parameters.Add(Parameters.Numero)
				p.SourceColumn = ColumnNames.Numero
				' Current is the version read from the row at delete time.
				p.SourceVersion = DataRowVersion.Current

	
		Return cmd
	End Function
	
	''' <summary>
	''' Adds one parameter per column, in the order of ColumnNames, and binds each through
	''' SourceColumn to its row column, using the Current version so edited values are sent. Every
	''' Parameters property returns a new SqlParameter, which matters because one SqlParameter
	''' cannot sit in two SqlParameterCollections at once; the insert and update commands therefore
	''' each get their own objects.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
		Dim p As SqlParameter
		' Numero is bound as the first parameter, like every other column, so the insert and
		' update procedures receive the key alongside the other values.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fechacobro)
		p.SourceColumn = ColumnNames.Fechacobro
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Opciones)
		p.SourceColumn = ColumnNames.Opciones
		p.SourceVersion = DataRowVersion.Current

		' Valor goes in as a Decimal parameter bound to the valor column.
		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		' Cheque is a VarChar(8) parameter, unlike most of the text columns, which are
		' fixed-length Char.
		p = cmd.Parameters.Add(Parameters.Cheque)
		p.SourceColumn = ColumnNames.Cheque
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Formapago)
		p.SourceColumn = ColumnNames.Formapago
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Banco)
		p.SourceColumn = ColumnNames.Banco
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

		p = cmd.Parameters.Add(Parameters.PERIODO)
		p.SourceColumn = ColumnNames.PERIODO
		p.SourceVersion = DataRowVersion.Current

		' NUM_DOC_ESPERA is the other VarChar parameter, with size 12.
		p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ELABORO)
		p.SourceColumn = ColumnNames.ELABORO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.AUTORIZO)
		p.SourceColumn = ColumnNames.AUTORIZO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.REVISO)
		p.SourceColumn = ColumnNames.REVISO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		' The last binding; a new column needs a matching block here, or the insert and update
		' procedures will not receive its value.
		p = cmd.Parameters.Add(Parameters.DOCUMENTO)
		p.SourceColumn = ColumnNames.DOCUMENTO
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
	''' <summary>
	''' Only forwards to the base, so adding a row here behaves exactly as in SqlClientEntity.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
	
	''' <summary>
	''' Discards both clause objects before the base flush, so no cached where or aggregate
	''' parameter survives into the next use of the entity; the following reads of Where or
	''' Aggregate build new clauses.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Calls the LoadAll procedure with no parameter list (Nothing is passed) and returns the
	''' Boolean that LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parameters As ListDictionary = Nothing
		
    	' The procedure name is built with the schema prefix inside brackets, and the call is made
    	' as a stored procedure.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_egresos1_2000LoadAll]", parameters, CommandType.StoredProcedure)
		
	End Function

	''' <summary>
	''' Loads the row or rows that the LoadByPrimaryKey procedure returns for the given Numero,
	''' passing one parameter, and returns the Boolean from LoadFromSql.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The ListDictionary key is a new "@Numero" Char(12) SqlParameter object and its value is
		' the Numero string, so the procedure receives the key under that parameter name.
		parameters.Add(_egresos1_2000.Parameters.Numero, Numero)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_egresos1_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Parameter factory for the commands, filters and loads above. Each property returns a new
	''' SqlParameter on every call, so no two commands ever share a parameter object. The types and
	''' sizes here set how values are sent to the procedures.
	''' </summary>
	Protected Class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Char(12), the same definition used for the delete key and for LoadByPrimaryKey.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				' Char(6): Mes values are sent as fixed-length six-character text.
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' Int is a fixed-length type, so the size 0 given here plays no part in how the
				' value is sent.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				' DateTime, like Int, is fixed-length, so the 0 size argument does not limit it.
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fechacobro As SqlParameter
			Get
				Return New SqlParameter("@Fechacobro", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				' Char(20) for Nit; the same size is used for ELABORO, AUTORIZO and REVISO.
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Opciones As SqlParameter
			Get
				Return New SqlParameter("@Opciones", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Valor is the only Decimal parameter; the typed Valor property below reads and
				' writes it as a Decimal.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cheque As SqlParameter
			Get
				' Cheque uses VarChar(8), so its text is sent without fixed-length padding, unlike
				' the Char parameters around it.
				Return New SqlParameter("@Cheque", SqlDbType.VarChar, 8)
			End Get
		End Property
		
		Public Shared ReadOnly Property Formapago As SqlParameter
			Get
				Return New SqlParameter("@Formapago", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Banco As SqlParameter
			Get
				' Char(2), the shortest text parameter in this class.
				Return New SqlParameter("@Banco", SqlDbType.Char, 2)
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
		
		Public Shared ReadOnly Property PERIODO As SqlParameter
			Get
				' Char(3); ZONA has the same type and size.
				Return New SqlParameter("@PERIODO", SqlDbType.Char, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				' VarChar(12), the second variable-length text parameter after Cheque.
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property ELABORO As SqlParameter
			Get
				Return New SqlParameter("@ELABORO", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property AUTORIZO As SqlParameter
			Get
				Return New SqlParameter("@AUTORIZO", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property REVISO As SqlParameter
			Get
				Return New SqlParameter("@REVISO", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property DOCUMENTO As SqlParameter
			Get
				' Char(12), the same type and size as Numero.
				Return New SqlParameter("@DOCUMENTO", SqlDbType.Char, 12)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Holds the database column names used as keys everywhere in this class: in SourceColumn
	''' bindings, in the where and aggregate parameters and in the typed properties. ToPropertyName
	''' maps them back to property names.
	''' </summary>
	Public Class ColumnNames
		
		''' <summary>
		''' Lower case: most column names differ from their property names only in the case of the
		''' first letter.
		''' </summary>
		Public Const Numero As String = "numero"
		Public Const Mes As String = "mes"
		Public Const Anulado As String = "anulado"
		Public Const Espera As String = "espera"
		Public Const Fecha As String = "fecha"
		Public Const Fechacobro As String = "fechacobro"
		Public Const Nit As String = "nit"
		Public Const Opciones As String = "opciones"
		Public Const Valor As String = "valor"
		Public Const Cheque As String = "cheque"
		Public Const Formapago As String = "formapago"
		Public Const Banco As String = "banco"
		''' <summary>
		''' From here on the column names are upper case and equal to their property names.
		''' </summary>
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const PERIODO As String = "PERIODO"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ELABORO As String = "ELABORO"
		Public Const AUTORIZO As String = "AUTORIZO"
		Public Const REVISO As String = "REVISO"
		Public Const ZONA As String = "ZONA"
		Public Const DOCUMENTO As String = "DOCUMENTO"

		''' <summary>
		''' Shared by all instances and every subclass; it stays Nothing until the first call to
		''' ToPropertyName, which fills it.
		''' </summary>
		Private Shared ht As Hashtable = Nothing
		
		''' <summary>
		''' Builds the lookup table on the first call, then returns the property name stored for
		''' columnName. Hashtable keys compare case-sensitively by default, so
		''' ToPropertyName("numero") returns "Numero", while ToPropertyName("NUMERO") finds no
		''' entry.
		''' </summary>
		Public Shared Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
				ht = New Hashtable()
				ht(Numero) = "Numero"
				ht(Mes) = "Mes"
				ht(Anulado) = "Anulado"
				ht(Espera) = "Espera"
				ht(Fecha) = "Fecha"
				ht(Fechacobro) = "Fechacobro"
				ht(Nit) = "Nit"
				ht(Opciones) = "Opciones"
				ht(Valor) = "Valor"
				ht(Cheque) = "Cheque"
				ht(Formapago) = "Formapago"
				ht(Banco) = "Banco"
				' For the upper-case columns, the entry maps the name to itself, since each
				' constant already equals its property name.
				ht(FECHACREACION) = FECHACREACION
				ht(CLAVEUSUARIO) = CLAVEUSUARIO
				ht(TRASLADO_PYG) = TRASLADO_PYG
				ht(PERIODO) = PERIODO
				ht(NUM_DOC_ESPERA) = NUM_DOC_ESPERA
				ht(ELABORO) = ELABORO
				ht(AUTORIZO) = AUTORIZO
				ht(REVISO) = REVISO
				ht(ZONA) = ZONA
				ht(DOCUMENTO) = DOCUMENTO
			End If

			' For a name not in the table, the lookup yields Nothing and CStr passes Nothing
			' through, so callers get Nothing rather than an exception.
			Return CStr(ht(columnName))

		End Function
	
    End Class
    #End Region	
    
    #Region "PropertyNames"
    ''' <summary>
    ''' The reverse mapping: from property names such as "Numero" to the column names in
    ''' ColumnNames.
    ''' </summary>
    Public Class PropertyNames
	
		''' <summary>
		''' These strings equal the names of the typed properties below, and a name-based lookup
		''' relies on that.
		''' </summary>
		Public Const Numero As String = "Numero"
		Public Const Mes As String = "Mes"
		Public Const Anulado As String = "Anulado"
		Public Const Espera As String = "Espera"
		Public Const Fecha As String = "Fecha"
		Public Const Fechacobro As String = "Fechacobro"
		Public Const Nit As String = "Nit"
		Public Const Opciones As String = "Opciones"
		Public Const Valor As String = "Valor"
		Public Const Cheque As String = "Cheque"
		Public Const Formapago As String = "Formapago"
		Public Const Banco As String = "Banco"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const PERIODO As String = "PERIODO"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ELABORO As String = "ELABORO"
		Public Const AUTORIZO As String = "AUTORIZO"
		Public Const REVISO As String = "REVISO"
		Public Const ZONA As String = "ZONA"
		Public Const DOCUMENTO As String = "DOCUMENTO"

		''' <summary>
		''' A separate shared table from the one in ColumnNames; it is filled on the first call to
		''' ToColumnName.
		''' </summary>
		Private Shared ht As Hashtable = Nothing
		
		''' <summary>
		''' Fills the table on the first call. ToColumnName("Numero") gives "numero" and
		''' ToColumnName("FECHACREACION") gives "FECHACREACION". A name in the wrong case, such as
		''' "numero", is not a key, so the result is Nothing.
		''' </summary>
		Public Shared Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
				ht = New Hashtable()
				ht(Numero) = "numero"
				ht(Mes) = "mes"
				ht(Anulado) = "anulado"
				ht(Espera) = "espera"
				ht(Fecha) = "fecha"
				ht(Fechacobro) = "fechacobro"
				ht(Nit) = "nit"
				ht(Opciones) = "opciones"
				ht(Valor) = "valor"
				ht(Cheque) = "cheque"
				ht(Formapago) = "formapago"
				ht(Banco) = "banco"
				ht(FECHACREACION) = FECHACREACION
				ht(CLAVEUSUARIO) = CLAVEUSUARIO
				ht(TRASLADO_PYG) = TRASLADO_PYG
				ht(PERIODO) = PERIODO
				ht(NUM_DOC_ESPERA) = NUM_DOC_ESPERA
				ht(ELABORO) = ELABORO
				ht(AUTORIZO) = AUTORIZO
				ht(REVISO) = REVISO
				ht(ZONA) = ZONA
				ht(DOCUMENTO) = DOCUMENTO
			End If

			' As in ToPropertyName, an unknown key yields Nothing, not an error.
			Return CStr(ht(propertyName))

		End Function
	
    End Class
    #End Region	
    
	''' <summary>
	''' Names of the s_ string properties, each formed by adding "s_" to the front of the typed
	''' property name, so "s_Numero" pairs with Numero.
	''' </summary>
	Public Class StringPropertyNames
	
		Public Const Numero As String = "s_Numero"
		Public Const Mes As String = "s_Mes"
		Public Const Anulado As String = "s_Anulado"
		Public Const Espera As String = "s_Espera"
		Public Const Fecha As String = "s_Fecha"
		Public Const Fechacobro As String = "s_Fechacobro"
		Public Const Nit As String = "s_Nit"
		Public Const Opciones As String = "s_Opciones"
		Public Const Valor As String = "s_Valor"
		Public Const Cheque As String = "s_Cheque"
		Public Const Formapago As String = "s_Formapago"
		Public Const Banco As String = "s_Banco"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const PERIODO As String = "s_PERIODO"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ELABORO As String = "s_ELABORO"
		Public Const AUTORIZO As String = "s_AUTORIZO"
		Public Const REVISO As String = "s_REVISO"
		Public Const ZONA As String = "s_ZONA"
		Public Const DOCUMENTO As String = "s_DOCUMENTO"

    End Class

	#Region "Properties" 
		''' <summary>
		''' Reads and writes the numero column as a String through the base accessors. Numero is the
		''' key that the delete command and LoadByPrimaryKey use.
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
		''' Integer view of the anulado column; the s_Anulado property below exposes the same column
		''' as text.
		''' </summary>
		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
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

		''' <summary>
		''' DateTime view of fecha, sent through a DateTime parameter on insert and update.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Fechacobro As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fechacobro)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fechacobro, Value)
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

		Public Overridable Property Opciones As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Opciones)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Opciones, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal view of valor; the s_Valor property handles the null and string cases.
		''' </summary>
		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property Cheque As String
			Get
				Return MyBase.GetString(ColumnNames.Cheque)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Cheque, Value)
			End Set
		End Property

		Public Overridable Property Formapago As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Formapago)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Formapago, Value)
			End Set
		End Property

		Public Overridable Property Banco As String
			Get
				Return MyBase.GetString(ColumnNames.Banco)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Banco, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime view of FECHACREACION; it is written through the insert and update parameters
		''' like any other column.
		''' </summary>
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

		''' <summary>
		''' Integer view of TRASLADO_PYG.
		''' </summary>
		Public Overridable Property TRASLADO_PYG As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
			End Set
		End Property

		Public Overridable Property PERIODO As String
			Get
				Return MyBase.GetString(ColumnNames.PERIODO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.PERIODO, Value)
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

		Public Overridable Property ELABORO As String
			Get
				Return MyBase.GetString(ColumnNames.ELABORO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.ELABORO, Value)
			End Set
		End Property

		Public Overridable Property AUTORIZO As String
			Get
				Return MyBase.GetString(ColumnNames.AUTORIZO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.AUTORIZO, Value)
			End Set
		End Property

		Public Overridable Property REVISO As String
			Get
				Return MyBase.GetString(ColumnNames.REVISO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.REVISO, Value)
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
		''' String view of DOCUMENTO, the last typed property; its column is bound last in
		''' CreateParameters.
		''' </summary>
		Public Overridable Property DOCUMENTO As String
			Get
				Return MyBase.GetString(ColumnNames.DOCUMENTO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DOCUMENTO, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' Text view of numero. A null column reads as String.Empty, and assigning String.Empty
		''' sets the column back to null. So null and empty text cannot be told apart through this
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
			Set(value As String)
				' In Visual Basic, comparing a String with = treats Nothing as equal to
				' String.Empty, so assigning Nothing here also sets the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' The value from SetStringAsString is assigned through Me.Numero, the
					' Overridable typed property, so a subclass override of Numero also sees
					' values set as text.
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
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer column exposed as text. Example: assigning "5" is not empty, so
		''' SetIntegerAsString turns it into the Integer stored through Anulado. Later reads go
		''' through GetIntegerAsString, since the column is no longer null.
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
					' Storing through the typed Anulado property keeps a single write path for the
					' column, whether the value arrives as an Integer or as text.
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, value)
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
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Espera)
				Else
					Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, value)
				End If
			End Set
		End Property

		''' <summary>
		''' DateTime column exposed as text. Empty text sets fecha to null; any other text goes
		''' through SetDateTimeAsString and is stored through Fecha.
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

		Public Overridable Property s_Fechacobro As String
			Get
				If Me.IsColumnNull(ColumnNames.Fechacobro) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Fechacobro)
				End If
			End Get
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fechacobro)
				Else
					Me.Fechacobro = MyBase.SetDateTimeAsString(ColumnNames.Fechacobro, value)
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
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Nit)
				Else
					Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Opciones As String
			Get
				If Me.IsColumnNull(ColumnNames.Opciones) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Opciones)
				End If
			End Get
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Opciones)
				Else
					Me.Opciones = MyBase.SetIntegerAsString(ColumnNames.Opciones, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal column exposed as text. Assigning String.Empty sets valor to null, and reading
		''' s_Valor afterwards gives String.Empty again instead of calling GetDecimalAsString.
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
					' The Decimal from SetDecimalAsString is stored through the Overridable Valor
					' property.
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Cheque As String
			Get
				If Me.IsColumnNull(ColumnNames.Cheque) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Cheque)
				End If
			End Get
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cheque)
				Else
					Me.Cheque = MyBase.SetStringAsString(ColumnNames.Cheque, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Formapago As String
			Get
				If Me.IsColumnNull(ColumnNames.Formapago) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Formapago)
				End If
			End Get
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Formapago)
				Else
					Me.Formapago = MyBase.SetIntegerAsString(ColumnNames.Formapago, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Banco As String
			Get
				If Me.IsColumnNull(ColumnNames.Banco) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Banco)
				End If
			End Get
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Banco)
				Else
					Me.Banco = MyBase.SetStringAsString(ColumnNames.Banco, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Text view of FECHACREACION, following the same null-to-empty rule as s_Fecha.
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
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
				Else
					Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Integer column TRASLADO_PYG exposed as text, with empty text standing for null in both
		''' directions.
		''' </summary>
		Public Overridable Property s_TRASLADO_PYG As String
			Get
				If Me.IsColumnNull(ColumnNames.TRASLADO_PYG) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_PYG)
				End If
			End Get
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
				Else
					Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, value)
				End If
			End Set
		End Property

		Public Overridable Property s_PERIODO As String
			Get
				If Me.IsColumnNull(ColumnNames.PERIODO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.PERIODO)
				End If
			End Get
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.PERIODO)
				Else
					Me.PERIODO = MyBase.SetStringAsString(ColumnNames.PERIODO, value)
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
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
				Else
					Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, value)
				End If
			End Set
		End Property

		Public Overridable Property s_ELABORO As String
			Get
				If Me.IsColumnNull(ColumnNames.ELABORO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.ELABORO)
				End If
			End Get
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ELABORO)
				Else
					Me.ELABORO = MyBase.SetStringAsString(ColumnNames.ELABORO, value)
				End If
			End Set
		End Property

		Public Overridable Property s_AUTORIZO As String
			Get
				If Me.IsColumnNull(ColumnNames.AUTORIZO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.AUTORIZO)
				End If
			End Get
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.AUTORIZO)
				Else
					Me.AUTORIZO = MyBase.SetStringAsString(ColumnNames.AUTORIZO, value)
				End If
			End Set
		End Property

		Public Overridable Property s_REVISO As String
			Get
				If Me.IsColumnNull(ColumnNames.REVISO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.REVISO)
				End If
			End Get
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.REVISO)
				Else
					Me.REVISO = MyBase.SetStringAsString(ColumnNames.REVISO, value)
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
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ZONA)
				Else
					Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Text view of DOCUMENTO and the last string property; like every s_ property, it reads a
		''' null column as String.Empty and stores non-empty text through its typed property.
		''' </summary>
		Public Overridable Property s_DOCUMENTO As String
			Get
				If Me.IsColumnNull(ColumnNames.DOCUMENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DOCUMENTO)
				End If
			End Get
			Set(value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DOCUMENTO)
				Else
					Me.DOCUMENTO = MyBase.SetStringAsString(ColumnNames.DOCUMENTO, value)
				End If
			End Set
		End Property


	#End Region  	

End Class
