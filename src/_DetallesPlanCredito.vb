' Maps rows of the DetallesPlanCredito table onto a MyGeneration.dOOdads SqlClientEntity, with a
' typed property and a string-valued property for each of its ten columns. Loading goes through
' the LoadAll or LoadByPrimaryKey stored procedures, and saving goes through the insert, update
' and delete procedure commands that the base entity asks for. Ad hoc filters and aggregates are
' built with the Where and Aggregate objects. Each property on those objects creates a parameter
' and registers it with the entity's shared Query object, which holds the collected conditions
' until they are flushed. The nested ColumnNames, PropertyNames and StringPropertyNames classes
' give the names that all of these parts use to agree on a column.
#Region "Using directives"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Abstract, so it is used through a subclass. The typed accessors below read and write the current
''' row through the base GetX/SetX helpers, keyed by the constants in ColumnNames.
''' </summary>
Public MustInherit Class _DetallesPlanCredito
	Inherits SqlClientEntity

	''' <summary>
	''' Both the query source and the mapping name are set to the same table name, so reads and
	''' writes use one table.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "DetallesPlanCredito"
		Me.MappingName = "DetallesPlanCredito"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters for the entity's Query object. Its per-column properties cache one
    ''' WhereParameter each, so a column's condition is registered only once no matter how often it
    ''' is read.
    ''' </summary>
    Public Class WhereClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created on first use and then reused; the TearOff object itself keeps no per-column
		''' cache.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "TearOff's"
		''' <summary>
		''' Unlike the outer WhereClause properties, every read of a property here creates and
		''' registers a new WhereParameter. This lets a caller put two conditions on the same
		''' column, for example a lower and an upper bound.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub


			Public ReadOnly Property Id() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' The same pattern as Id: a new parameter is created and added on every read.
			''' </summary>
			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NumeroCuota() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NumeroCuota, Parameters.NumeroCuota, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SaldoAnterior() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SaldoAnterior, Parameters.SaldoAnterior, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ValorPagado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ValorPagado, Parameters.ValorPagado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Interes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Interes, Parameters.Interes, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anticipo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anticipo, Parameters.Anticipo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' ReciboCaja filters pass a VarChar(20) parameter from Parameters, the same size used
			''' when the column is saved.
			''' </summary>
			Public ReadOnly Property ReciboCaja() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ReciboCaja, Parameters.ReciboCaja, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back reference used to reach the owning entity's Query through the WhereClause's
			''' private _entity field.
			''' </summary>
			Private _clause As WhereClause
		End Class
#End Region

		''' <summary>
		''' The first read goes through TearOff.Id, which registers the parameter. Later reads
		''' return the cached object, so reading Where.Id twice still yields one condition on Id.
		''' </summary>
		Public ReadOnly Property Id() As WhereParameter
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		''' <summary>
		''' Cached in the same way as Id; only the first read adds a condition to the Query.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property NumeroCuota() As WhereParameter
			Get
				If _NumeroCuota_W Is Nothing Then
					_NumeroCuota_W = TearOff.NumeroCuota
				End If
				Return _NumeroCuota_W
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

		Public ReadOnly Property Fecha() As WhereParameter
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property SaldoAnterior() As WhereParameter
			Get
				If _SaldoAnterior_W Is Nothing Then
					_SaldoAnterior_W = TearOff.SaldoAnterior
				End If
				Return _SaldoAnterior_W
			End Get
		End Property

		Public ReadOnly Property ValorPagado() As WhereParameter
			Get
				If _ValorPagado_W Is Nothing Then
					_ValorPagado_W = TearOff.ValorPagado
				End If
				Return _ValorPagado_W
			End Get
		End Property

		Public ReadOnly Property Interes() As WhereParameter
			Get
				If _Interes_W Is Nothing Then
					_Interes_W = TearOff.Interes
				End If
				Return _Interes_W
			End Get
		End Property

		Public ReadOnly Property Anticipo() As WhereParameter
			Get
				If _Anticipo_W Is Nothing Then
					_Anticipo_W = TearOff.Anticipo
				End If
				Return _Anticipo_W
			End Get
		End Property

		Public ReadOnly Property ReciboCaja() As WhereParameter
			Get
				If _ReciboCaja_W Is Nothing Then
					_ReciboCaja_W = TearOff.ReciboCaja
				End If
				Return _ReciboCaja_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. A slot is Nothing until its property is first read and again
		''' after WhereClauseReset.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Numero_W As WhereParameter = Nothing
		Private _NumeroCuota_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _SaldoAnterior_W As WhereParameter = Nothing
		Private _ValorPagado_W As WhereParameter = Nothing
		Private _Interes_W As WhereParameter = Nothing
		Private _Anticipo_W As WhereParameter = Nothing
		Private _ReciboCaja_W As WhereParameter = Nothing


		''' <summary>
		''' Clears every cached parameter and also flushes the Query's where list. The two are
		''' cleared together so the cache and the Query stay in step: after a reset, reading a
		''' property adds a fresh condition to an empty list.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_NumeroCuota_W = Nothing
		_Valor_W = Nothing
		_Fecha_W = Nothing
		_SaldoAnterior_W = Nothing
		_ValorPagado_W = Nothing
		_Interes_W = Nothing
		_Anticipo_W = Nothing
		_ReciboCaja_W = Nothing
				' Without this flush, conditions already registered would stay in the Query even
				' though the cache no longer refers to them.
				Me._entity.Query.FlushWhereParameters()

		End Sub

		''' <summary>
		''' Typed as BusinessEntity so the clause only needs the entity's Query.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class
#End Region

    ''' <summary>
    ''' Runs the load-all procedure with no parameters; params is passed as Nothing because the
    ''' procedure takes none.
    ''' </summary>
    Public Function LoadAll() As Boolean

        Dim params As ListDictionary = Nothing


        ' The schema prefix from SchemaStoredProcedure is placed inside the square brackets in
        ' front of the procedure name. The Boolean returned is whatever LoadFromSql reports.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesPlanCreditoLoadAll]", params, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Overridable, so a subclass can change how a single row is found.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

        Dim params As ListDictionary = New ListDictionary()
        ' Parameters.Id returns a new @Id SqlParameter, and the key value is stored against it in
        ' the dictionary passed to LoadFromSql.
        params.Add(_DetallesPlanCredito.Parameters.Id, Id)



        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesPlanCreditoLoadByPrimaryKey]", params, CommandType.StoredProcedure)

    End Function

#Region "Where Clause"
    ''' <summary>
    ''' Created lazily on first read and kept until FlushData discards it. Conditions built through
    ''' it therefore persist across queries unless WhereClauseReset or FlushData is called.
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
    ''' Holds the single WhereClause shared by all reads of Where.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region

    ''' <summary>
    ''' Adds no defaults of its own; a new row gets only what the base AddNew sets.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()

    End Sub

    ''' <summary>
    ''' Drops the cached Where and Aggregate objects before the base flush. The next read of either
    ''' property then builds a new clause with empty per-column caches.
    ''' </summary>
    Public Overrides Sub FlushData()
        ' Without this, an old WhereClause would keep returning parameters it cached before the
        ' flush.
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub


#Region "Aggregate Clause"
    ''' <summary>
    ''' Lazily created in the same way as Where and discarded by FlushData.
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
    ''' Holds the single AggregateClause shared by all reads of Aggregate.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
#End Region

#Region "AggregateParameter TearOff's"
	''' <summary>
	''' Mirrors WhereClause, but each property builds an AggregateParameter and registers it through
	''' AddAggregateParameter instead of adding a where condition.
	''' </summary>
	Public Class AggregateClause


		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created once per clause and reused; it holds only the back reference to this clause.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read here creates and registers a new AggregateParameter, so the same column can be
		''' aggregated more than once, for example both a sum and a count of Valor.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub


			Public ReadOnly Property Id() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numero() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NumeroCuota() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NumeroCuota, Parameters.NumeroCuota)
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

			Public ReadOnly Property Fecha() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SaldoAnterior() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SaldoAnterior, Parameters.SaldoAnterior)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ValorPagado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ValorPagado, Parameters.ValorPagado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Interes() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Interes, Parameters.Interes)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anticipo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anticipo, Parameters.Anticipo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ReciboCaja() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ReciboCaja, Parameters.ReciboCaja)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back reference used to reach the owning entity's Query.
			''' </summary>
			Private _clause As AggregateClause
		End Class
#End Region

		''' <summary>
		''' The first read registers an aggregate through TearOff.Id; later reads return the same
		''' object without adding another.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Numero() As AggregateParameter
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property NumeroCuota() As AggregateParameter
			Get
				If _NumeroCuota_W Is Nothing Then
					_NumeroCuota_W = TearOff.NumeroCuota
				End If
				Return _NumeroCuota_W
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

		Public ReadOnly Property Fecha() As AggregateParameter
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property SaldoAnterior() As AggregateParameter
			Get
				If _SaldoAnterior_W Is Nothing Then
					_SaldoAnterior_W = TearOff.SaldoAnterior
				End If
				Return _SaldoAnterior_W
			End Get
		End Property

		Public ReadOnly Property ValorPagado() As AggregateParameter
			Get
				If _ValorPagado_W Is Nothing Then
					_ValorPagado_W = TearOff.ValorPagado
				End If
				Return _ValorPagado_W
			End Get
		End Property

		Public ReadOnly Property Interes() As AggregateParameter
			Get
				If _Interes_W Is Nothing Then
					_Interes_W = TearOff.Interes
				End If
				Return _Interes_W
			End Get
		End Property

		Public ReadOnly Property Anticipo() As AggregateParameter
			Get
				If _Anticipo_W Is Nothing Then
					_Anticipo_W = TearOff.Anticipo
				End If
				Return _Anticipo_W
			End Get
		End Property

		Public ReadOnly Property ReciboCaja() As AggregateParameter
			Get
				If _ReciboCaja_W Is Nothing Then
					_ReciboCaja_W = TearOff.ReciboCaja
				End If
				Return _ReciboCaja_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column, reset to Nothing by AggregateClauseReset.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Numero_W As AggregateParameter = Nothing
		Private _NumeroCuota_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _SaldoAnterior_W As AggregateParameter = Nothing
		Private _ValorPagado_W As AggregateParameter = Nothing
		Private _Interes_W As AggregateParameter = Nothing
		Private _Anticipo_W As AggregateParameter = Nothing
		Private _ReciboCaja_W As AggregateParameter = Nothing


		''' <summary>
		''' Clears the cache and flushes the Query's aggregate list together, for the same reason as
		''' WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_NumeroCuota_W = Nothing
		_Valor_W = Nothing
		_Fecha_W = Nothing
		_SaldoAnterior_W = Nothing
		_ValorPagado_W = Nothing
		_Interes_W = Nothing
		_Anticipo_W = Nothing
		_ReciboCaja_W = Nothing
				' Removes the aggregates already registered, so the cleared cache and the Query
				' agree.
				Me._entity.Query.FlushAggregateParameters()

		End Sub

		''' <summary>
		''' Typed as BusinessEntity so the clause only needs the entity's Query.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
	End Class

#End Region

	''' <summary>
	''' Reads and writes the Id column of the current row through the base integer helpers. The
	''' insert command treats Id as an output parameter.
	''' </summary>
	Public Overridable Property Id As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Id)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Id, Value)
		End Set
	End Property

	''' <summary>
	''' Stored as a string. Saves send it as VarChar(20), so a 25-character value is sent as its
	''' first 20 characters.
	''' </summary>
	Public Overridable Property Numero As String
		Get
			Return MyBase.GetString(ColumnNames.Numero)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Numero, Value)
		End Set
	End Property

	Public Overridable Property NumeroCuota As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.NumeroCuota)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.NumeroCuota, Value)
		End Set
	End Property

	''' <summary>
	''' Valor and the other money-like columns are read and written as Decimal and sent as
	''' SqlDbType.Decimal.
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
	''' Read and written as a DateTime through the base helpers and sent as SqlDbType.DateTime.
	''' </summary>
	Public Overridable Property Fecha As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property

	Public Overridable Property SaldoAnterior As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.SaldoAnterior)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.SaldoAnterior, Value)
		End Set
	End Property

	Public Overridable Property ValorPagado As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.ValorPagado)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.ValorPagado, Value)
		End Set
	End Property

	Public Overridable Property Interes As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Interes)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Interes, Value)
		End Set
	End Property

	Public Overridable Property Anticipo As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Anticipo)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Anticipo, Value)
		End Set
	End Property

	''' <summary>
	''' Like Numero, it is sent as VarChar(20) when saved.
	''' </summary>
	Public Overridable Property ReciboCaja As String
		Get
			Return MyBase.GetString(ColumnNames.ReciboCaja)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.ReciboCaja, Value)
		End Set
	End Property


#Region "String Properties"

	''' <summary>
	''' String view of Id: a null column reads as String.Empty, and assigning String.Empty sets the
	''' column to null.
	''' </summary>
	Public Overridable Property s_Id As String
		Get
			' This check comes first, so the base conversion helper is reached only when the
			' column holds a value.
			If Me.IsColumnNull(ColumnNames.Id) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Id)
			End If
		End Get
		Set(ByVal Value As String)
			' VB string equality treats Nothing as equal to String.Empty, so assigning Nothing
			' here also sets the column to null.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Id)
			Else
				' The base helper converts the text, and the result is stored through the typed Id
				' property, so the column ends up holding an Integer.
				Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same null and empty-string rules as s_Id. The value is already text, so the helpers pass it
	''' through the string path.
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
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Numero)
			Else
				Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_NumeroCuota As String
		Get
			If Me.IsColumnNull(ColumnNames.NumeroCuota) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.NumeroCuota)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.NumeroCuota)
			Else
				Me.NumeroCuota = MyBase.SetIntegerAsString(ColumnNames.NumeroCuota, Value)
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
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Valor)
			Else
				Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' A null Fecha reads as String.Empty. Any other text is converted by SetDateTimeAsString
	''' before it is stored through Fecha.
	''' </summary>
	Public Overridable Property s_Fecha As String
		Get
			If Me.IsColumnNull(ColumnNames.Fecha) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Fecha)
			Else
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_SaldoAnterior As String
		Get
			If Me.IsColumnNull(ColumnNames.SaldoAnterior) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.SaldoAnterior)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.SaldoAnterior)
			Else
				Me.SaldoAnterior = MyBase.SetDecimalAsString(ColumnNames.SaldoAnterior, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_ValorPagado As String
		Get
			If Me.IsColumnNull(ColumnNames.ValorPagado) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.ValorPagado)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.ValorPagado)
			Else
				Me.ValorPagado = MyBase.SetDecimalAsString(ColumnNames.ValorPagado, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Interes As String
		Get
			If Me.IsColumnNull(ColumnNames.Interes) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Interes)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Interes)
			Else
				Me.Interes = MyBase.SetDecimalAsString(ColumnNames.Interes, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Anticipo As String
		Get
			If Me.IsColumnNull(ColumnNames.Anticipo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Anticipo)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Anticipo)
			Else
				Me.Anticipo = MyBase.SetDecimalAsString(ColumnNames.Anticipo, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same null and empty-string rules as the other string properties, applied to ReciboCaja.
	''' </summary>
	Public Overridable Property s_ReciboCaja As String
		Get
			If Me.IsColumnNull(ColumnNames.ReciboCaja) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.ReciboCaja)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.ReciboCaja)
			Else
				Me.ReciboCaja = MyBase.SetStringAsString(ColumnNames.ReciboCaja, Value)
			End If
		End Set
	End Property


#End Region


    ''' <summary>
    ''' The base entity asks for this when saving added rows. Every column is bound, and Id is then
    ''' switched to Output.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        ' The schema prefix goes inside the brackets, the same way as in the load methods.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesPlanCreditoInsert]"

        ' build parameter list 
        Me.CreateParameters(cmd)

        ' force the pk to be an output parameter
        Dim p As SqlParameter = cmd.Parameters(_DetallesPlanCredito.Parameters.Id.ParameterName)
        ' As an Output parameter, @Id takes its value from the procedure instead of the row, and
        ' its SourceColumn mapping lets that value be written back to the Id column. This is why
        ' Id is looked up by ParameterName after CreateParameters has added it.
        p.Direction = ParameterDirection.Output

        Return cmd

    End Function

    ''' <summary>
    ''' Binds every column, including Id, as an input taken from the row's Current version.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesPlanCreditoUpdate]"

        ' build parameter list 
        Me.CreateParameters(cmd)

        ' Unlike the insert command, no parameter direction is changed, so Id is sent as an input
        ' to identify the row.
        Return cmd

    End Function

    ''' <summary>
    ''' Only the key is bound, because deleting needs just the row's Id.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesPlanCreditoDelete]"

		' build the parameter list
		Dim p As SqlParameter = Nothing
		' Parameters.Id returns a new SqlParameter, so this command does not share a parameter
		' object with any other command.
		p = cmd.Parameters.Add(_DetallesPlanCredito.Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		' The Current version is used, so the delete is keyed on the Id value the row holds now.
		p.SourceVersion = DataRowVersion.Current


        Return cmd
    End Function

	''' <summary>
	''' Adds one parameter per column, in column order. Each takes its value from the matching row
	''' column through SourceColumn and the Current row version.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand)

		Dim p As SqlParameter = Nothing

		' A new parameter object is needed for each command: an ADO.NET SqlParameter that already
		' belongs to one SqlParameterCollection cannot be added to another.
		p = cmd.Parameters.Add(_DetallesPlanCredito.Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesPlanCredito.Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesPlanCredito.Parameters.NumeroCuota)
		p.SourceColumn = ColumnNames.NumeroCuota
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesPlanCredito.Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesPlanCredito.Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesPlanCredito.Parameters.SaldoAnterior)
		p.SourceColumn = ColumnNames.SaldoAnterior
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesPlanCredito.Parameters.ValorPagado)
		p.SourceColumn = ColumnNames.ValorPagado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesPlanCredito.Parameters.Interes)
		p.SourceColumn = ColumnNames.Interes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesPlanCredito.Parameters.Anticipo)
		p.SourceColumn = ColumnNames.Anticipo
		p.SourceVersion = DataRowVersion.Current

		' The last of the ten column bindings; a new column would need a matching entry here and
		' in Parameters.
		p = cmd.Parameters.Add(_DetallesPlanCredito.Parameters.ReciboCaja)
		p.SourceColumn = ColumnNames.ReciboCaja
		p.SourceVersion = DataRowVersion.Current


    End Sub

	''' <summary>
	''' Every property builds and returns a new SqlParameter on each read, so the load, filter,
	''' aggregate and save paths never share a parameter object.
	''' </summary>
	Protected Class Parameters

		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Size 0 leaves the length to the Int type.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Size 20 caps the text sent for Numero at 20 characters.
				Return New SqlParameter("@Numero", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property NumeroCuota As SqlParameter
			Get
				Return New SqlParameter("@NumeroCuota", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Created with only a size of 0; no precision or scale is set on this Decimal
				' parameter.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property SaldoAnterior As SqlParameter
			Get
				Return New SqlParameter("@SaldoAnterior", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property ValorPagado As SqlParameter
			Get
				Return New SqlParameter("@ValorPagado", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Interes As SqlParameter
			Get
				Return New SqlParameter("@Interes", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Anticipo As SqlParameter
			Get
				Return New SqlParameter("@Anticipo", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property ReciboCaja As SqlParameter
			Get
				' The same VarChar(20) limit as Numero.
				Return New SqlParameter("@ReciboCaja", SqlDbType.VarChar, 20)
			End Get
		End Property


	End Class

	''' <summary>
	''' Column names as used in the row and in SourceColumn bindings. Every constant has the same
	''' text as its property name.
	''' </summary>
	Public Class ColumnNames

		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"
		Public Const NumeroCuota As String = "NumeroCuota"
		Public Const Valor As String = "Valor"
		Public Const Fecha As String = "Fecha"
		Public Const SaldoAnterior As String = "SaldoAnterior"
		Public Const ValorPagado As String = "ValorPagado"
		Public Const Interes As String = "Interes"
		Public Const Anticipo As String = "Anticipo"
		Public Const ReciboCaja As String = "ReciboCaja"

		''' <summary>
		''' The lookup table is built on the first call and then reused by all later calls.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The Hashtable is shared across all instances, so it is filled only once.
			If ht Is Nothing Then

				ht = New Hashtable

				ht(Id) = _DetallesPlanCredito.PropertyNames.Id
				ht(Numero) = _DetallesPlanCredito.PropertyNames.Numero
				ht(NumeroCuota) = _DetallesPlanCredito.PropertyNames.NumeroCuota
				ht(Valor) = _DetallesPlanCredito.PropertyNames.Valor
				ht(Fecha) = _DetallesPlanCredito.PropertyNames.Fecha
				ht(SaldoAnterior) = _DetallesPlanCredito.PropertyNames.SaldoAnterior
				ht(ValorPagado) = _DetallesPlanCredito.PropertyNames.ValorPagado
				ht(Interes) = _DetallesPlanCredito.PropertyNames.Interes
				ht(Anticipo) = _DetallesPlanCredito.PropertyNames.Anticipo
				ht(ReciboCaja) = _DetallesPlanCredito.PropertyNames.ReciboCaja

			End If

			' A name that is not one of the ten columns is not found; the Hashtable then returns
			' Nothing, and CType passes Nothing through. Lookups are case-sensitive, so "id" also
			' returns Nothing.
			Return CType(ht(columnName), String)

		End Function

		''' <summary>
		''' Shared cache for ToPropertyName, filled on first use.
		''' </summary>
		Shared Private ht As Hashtable = Nothing

	End Class

	''' <summary>
	''' Names of the typed properties, used as the keys in the reverse lookup to ColumnNames.
	''' </summary>
	Public Class PropertyNames

		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"
		Public Const NumeroCuota As String = "NumeroCuota"
		Public Const Valor As String = "Valor"
		Public Const Fecha As String = "Fecha"
		Public Const SaldoAnterior As String = "SaldoAnterior"
		Public Const ValorPagado As String = "ValorPagado"
		Public Const Interes As String = "Interes"
		Public Const Anticipo As String = "Anticipo"
		Public Const ReciboCaja As String = "ReciboCaja"

		''' <summary>
		''' Built lazily in the same way as ToPropertyName, with property names as keys.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = New Hashtable

				ht(Id) = _DetallesPlanCredito.ColumnNames.Id
				ht(Numero) = _DetallesPlanCredito.ColumnNames.Numero
				ht(NumeroCuota) = _DetallesPlanCredito.ColumnNames.NumeroCuota
				ht(Valor) = _DetallesPlanCredito.ColumnNames.Valor
				ht(Fecha) = _DetallesPlanCredito.ColumnNames.Fecha
				ht(SaldoAnterior) = _DetallesPlanCredito.ColumnNames.SaldoAnterior
				ht(ValorPagado) = _DetallesPlanCredito.ColumnNames.ValorPagado
				ht(Interes) = _DetallesPlanCredito.ColumnNames.Interes
				ht(Anticipo) = _DetallesPlanCredito.ColumnNames.Anticipo
				ht(ReciboCaja) = _DetallesPlanCredito.ColumnNames.ReciboCaja

			End If

			' A name that is not found returns Nothing, and the lookup is case-sensitive.
			Return CType(ht(propertyName), String)

		End Function

		''' <summary>
		''' Shared cache for ToColumnName, separate from the one in ColumnNames.
		''' </summary>
		Shared Private ht As Hashtable = Nothing

	End Class

	''' <summary>
	''' Names of the s_ string properties; each is its typed property's name with the s_ prefix, so
	''' s_Valor pairs with Valor.
	''' </summary>
	Public Class StringPropertyNames

		Public Const Id As String = "s_Id"
		Public Const Numero As String = "s_Numero"
		Public Const NumeroCuota As String = "s_NumeroCuota"
		Public Const Valor As String = "s_Valor"
		Public Const Fecha As String = "s_Fecha"
		Public Const SaldoAnterior As String = "s_SaldoAnterior"
		Public Const ValorPagado As String = "s_ValorPagado"
		Public Const Interes As String = "s_Interes"
		Public Const Anticipo As String = "s_Anticipo"
		Public Const ReciboCaja As String = "s_ReciboCaja"

	End Class
End Class
