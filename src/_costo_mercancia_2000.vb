' Maps one row type of the SQL Server table costo_mercancia_2000 onto a dOOdads entity: typed and
' string-formatted accessors read and write the row's 21 columns by column name, and stored
' procedures handle loading, inserting, updating and deleting. Queries are built through the Where
' and Aggregate clause objects, which register WhereParameter and AggregateParameter instances in
' the entity's Query. Each clause caches one parameter per column, so repeated access to the same
' column does not add duplicate conditions. The nested Parameters, ColumnNames, PropertyNames and
' StringPropertyNames classes hold the name and type tables that tie SQL parameters, database
' columns and .NET properties together. FlushData and the two Reset methods clear the cached
' clause state.
#Region "Namespaces"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

''' <summary>
''' Abstract base entity for the costo_mercancia_2000 table. A concrete subclass must be derived
''' before any instance can be created, and it inherits all loading, column access and command
''' building from here.
''' </summary>
Public MustInherit Class _costo_mercancia_2000
	Inherits SqlClientEntity

		''' <summary>
		''' Both the query source and the mapping name point at the same table, so reads and writes
		''' target one object and not a view paired with a table.
		''' </summary>
		Public Sub New()
			Me.QuerySource = "costo_mercancia_2000"
			Me.MappingName = "costo_mercancia_2000"
		End Sub

		''' <summary>
		''' Only delegates to the base class. It is kept overridable so a derived entity can add its
		''' own defaults after the base creates the new row.
		''' </summary>
		Public Overrides Sub AddNew()
			MyBase.AddNew()
		End Sub

		''' <summary>
		''' Resets the entity between loads. The cached clause objects are cleared first, so the
		''' next access to Where or Aggregate builds fresh ones bound to this entity, and then the
		''' base discards its data.
		''' </summary>
		Public Overrides Sub FlushData()
			' Without this, the Where property would go on returning the old clause, whose cached
			' WhereParameter objects would no longer match the flushed query.
			Me._whereClause = Nothing
			Me._aggregateClause = Nothing
			MyBase.FlushData()
		End Sub

		''' <summary>
		''' Loads every row through the LoadAll stored procedure and returns the Boolean that
		''' LoadFromSql reports.
		''' </summary>
		Public Function LoadAll() As Boolean
			Dim parameters As ListDictionary = Nothing
			' A Nothing parameter list is passed because the procedure takes no arguments. The
			' schema prefix from SchemaStoredProcedure is placed inside the brackets, before the
			' procedure name.
			Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_costo_mercancia_2000LoadAll]", parameters, CommandType.StoredProcedure)
		End Function

		''' <summary>
		''' Loads by the three-part key Id, Bodega and Orden. These are the same three columns that
		''' GetDeleteCommand binds, so the two agree on what identifies a row.
		''' </summary>
		Public Overridable Function LoadByPrimaryKey(ByVal Id As String, ByVal Bodega As String, ByVal Orden As Integer) As Boolean
			' Each Parameters property returns a new SqlParameter, so the dictionary keys are
			' three distinct parameter objects, and each one maps to the value passed in.
			Dim parameters As ListDictionary = New ListDictionary()
			parameters.Add(_costo_mercancia_2000.Parameters.Id, Id)
			parameters.Add(_costo_mercancia_2000.Parameters.Bodega, Bodega)
			parameters.Add(_costo_mercancia_2000.Parameters.Orden, Orden)
			' The names the procedure receives are "@Id", "@Bodega" and "@Orden", taken from the
			' SqlParameter keys. Their types and sizes come from the Parameters class.
			Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_costo_mercancia_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
		End Function

#Region "Where Clause"
    ''' <summary>
    ''' Filter builder for one entity. Its per-column properties hand out a single cached
    ''' WhereParameter per column, while TearOff hands out a new one on every access.
    ''' </summary>
    Public Class WhereClause

		''' <summary>
		''' The entity is stored so that each parameter created later can be registered in that
		''' entity's Query.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' The tear-off object is created once and reused. It holds only a link back to this
		''' clause, so sharing it adds no state.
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
		''' Creates a new equality condition on each property access and registers it in the query
		''' at once. Reading the same property twice therefore adds two conditions, which lets a
		''' caller filter one column more than once.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Id() As WhereParameter
				Get
					' The operand starts as Equal. The caller can change the returned object
					' before the query runs, because the same instance is the one that gets
					' registered.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					' The condition is registered here inside the getter, so merely reading the
					' property changes the query.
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

			Public ReadOnly Property Ccostos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Referencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ensamblado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ensamblado, Parameters.Ensamblado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					' The Fecha condition is an equality test on a DateTime. Its parameter is the
					' DateTime SqlParameter from the Parameters class.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Saldo_inicial() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Saldo_inicial, Parameters.Saldo_inicial, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Costo_inicial() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Costo_inicial, Parameters.Costo_inicial, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Saldo_acumulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Saldo_acumulado, Parameters.Saldo_acumulado, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Costo_mercancia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Costo_mercancia, Parameters.Costo_mercancia, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ultimo_costo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ultimo_costo, Parameters.Ultimo_costo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Orden() As WhereParameter
				Get
					' Orden is one of the three key columns. It uses the Int SqlParameter, so its
					' value must fit a 32-bit integer.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Orden, Parameters.Orden, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Costo_inicial_ajustado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Costo_inicial_ajustado, Parameters.Costo_inicial_ajustado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Costo_mercancia_ajustado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Costo_mercancia_ajustado, Parameters.Costo_mercancia_ajustado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ultimo_costo_ajustado() As WhereParameter
				Get
					' The last column follows the same pattern: a new Equal condition is
					' registered on every read.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ultimo_costo_ajustado, Parameters.Ultimo_costo_ajustado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference used to reach the owning clause's entity and its Query.
			''' </summary>
			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' Returns the cached condition for id. On the first read it is created through TearOff.Id,
		''' and so registered; later reads return that same object and add nothing.
		''' </summary>
		Public ReadOnly Property Id() As WhereParameter 
			Get
				' The Nothing check is what prevents duplicates. For example, setting
				' Where.Id.Value and then Where.Id.Operator touches one WhereParameter, not two.
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		''' <summary>
		''' Same caching rule as Id, applied to the bodega column.
		''' </summary>
		Public ReadOnly Property Bodega() As WhereParameter 
			Get
				If _Bodega_W Is Nothing Then
					_Bodega_W = TearOff.Bodega
				End If
				Return _Bodega_W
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

		Public ReadOnly Property Mes() As WhereParameter 
			Get
				If _Mes_W Is Nothing Then
					_Mes_W = TearOff.Mes
				End If
				Return _Mes_W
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

		Public ReadOnly Property Numero() As WhereParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Ensamblado() As WhereParameter 
			Get
				If _Ensamblado_W Is Nothing Then
					_Ensamblado_W = TearOff.Ensamblado
				End If
				Return _Ensamblado_W
			End Get
		End Property

		''' <summary>
		''' Caches the single Fecha condition, so settings made through separate reads of
		''' Where.Fecha accumulate on one parameter.
		''' </summary>
		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Saldo_inicial() As WhereParameter 
			Get
				If _Saldo_inicial_W Is Nothing Then
					_Saldo_inicial_W = TearOff.Saldo_inicial
				End If
				Return _Saldo_inicial_W
			End Get
		End Property

		Public ReadOnly Property Costo_inicial() As WhereParameter 
			Get
				If _Costo_inicial_W Is Nothing Then
					_Costo_inicial_W = TearOff.Costo_inicial
				End If
				Return _Costo_inicial_W
			End Get
		End Property

		Public ReadOnly Property Saldo_acumulado() As WhereParameter 
			Get
				If _Saldo_acumulado_W Is Nothing Then
					_Saldo_acumulado_W = TearOff.Saldo_acumulado
				End If
				Return _Saldo_acumulado_W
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

		Public ReadOnly Property Costo_mercancia() As WhereParameter 
			Get
				If _Costo_mercancia_W Is Nothing Then
					_Costo_mercancia_W = TearOff.Costo_mercancia
				End If
				Return _Costo_mercancia_W
			End Get
		End Property

		Public ReadOnly Property Ultimo_costo() As WhereParameter 
			Get
				If _Ultimo_costo_W Is Nothing Then
					_Ultimo_costo_W = TearOff.Ultimo_costo
				End If
				Return _Ultimo_costo_W
			End Get
		End Property

		Public ReadOnly Property Orden() As WhereParameter 
			Get
				If _Orden_W Is Nothing Then
					_Orden_W = TearOff.Orden
				End If
				Return _Orden_W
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

		Public ReadOnly Property Costo_inicial_ajustado() As WhereParameter 
			Get
				If _Costo_inicial_ajustado_W Is Nothing Then
					_Costo_inicial_ajustado_W = TearOff.Costo_inicial_ajustado
				End If
				Return _Costo_inicial_ajustado_W
			End Get
		End Property

		Public ReadOnly Property Costo_mercancia_ajustado() As WhereParameter 
			Get
				If _Costo_mercancia_ajustado_W Is Nothing Then
					_Costo_mercancia_ajustado_W = TearOff.Costo_mercancia_ajustado
				End If
				Return _Costo_mercancia_ajustado_W
			End Get
		End Property

		''' <summary>
		''' Cached condition for the last of the 21 columns, following the same lazy pattern.
		''' </summary>
		Public ReadOnly Property Ultimo_costo_ajustado() As WhereParameter 
			Get
				If _Ultimo_costo_ajustado_W Is Nothing Then
					_Ultimo_costo_ajustado_W = TearOff.Ultimo_costo_ajustado
				End If
				Return _Ultimo_costo_ajustado_W
			End Get
		End Property

			''' <summary>
			''' One cache slot per column. Nothing means that no condition for that column has been
			''' registered through the cached properties since the last reset.
			''' </summary>
			Private _Id_W As WhereParameter = Nothing
			Private _Bodega_W As WhereParameter = Nothing
			Private _Ccostos_W As WhereParameter = Nothing
			Private _Mes_W As WhereParameter = Nothing
			Private _Referencia_W As WhereParameter = Nothing
			Private _Numero_W As WhereParameter = Nothing
			Private _Ensamblado_W As WhereParameter = Nothing
			Private _Fecha_W As WhereParameter = Nothing
			Private _Saldo_inicial_W As WhereParameter = Nothing
			Private _Costo_inicial_W As WhereParameter = Nothing
			Private _Saldo_acumulado_W As WhereParameter = Nothing
			Private _Cantidad_W As WhereParameter = Nothing
			Private _Valor_W As WhereParameter = Nothing
			Private _Descuento_W As WhereParameter = Nothing
			Private _Costo_mercancia_W As WhereParameter = Nothing
			Private _Ultimo_costo_W As WhereParameter = Nothing
			Private _Orden_W As WhereParameter = Nothing
			Private _Anulado_W As WhereParameter = Nothing
			Private _Costo_inicial_ajustado_W As WhereParameter = Nothing
			Private _Costo_mercancia_ajustado_W As WhereParameter = Nothing
			Private _Ultimo_costo_ajustado_W As WhereParameter = Nothing

			''' <summary>
			''' Clears every cached condition and flushes the query's where parameters. Both halves
			''' are needed: clearing only the fields would leave the old conditions in the query,
			''' and flushing only the query would leave the properties returning parameters that are
			''' no longer registered.
			''' </summary>
			Public Sub WhereClauseReset()

			' Each field is set back to Nothing, so the next read of its property creates and
			' registers a fresh condition.
			_Id_W = Nothing
			_Bodega_W = Nothing
			_Ccostos_W = Nothing
			_Mes_W = Nothing
			_Referencia_W = Nothing
			_Numero_W = Nothing
			_Ensamblado_W = Nothing
			_Fecha_W = Nothing
			_Saldo_inicial_W = Nothing
			_Costo_inicial_W = Nothing
			_Saldo_acumulado_W = Nothing
			_Cantidad_W = Nothing
			_Valor_W = Nothing
			_Descuento_W = Nothing
			_Costo_mercancia_W = Nothing
			_Ultimo_costo_W = Nothing
			_Orden_W = Nothing
			_Anulado_W = Nothing
			_Costo_inicial_ajustado_W = Nothing
			_Costo_mercancia_ajustado_W = Nothing
			_Ultimo_costo_ajustado_W = Nothing
				' Conditions created through TearOff were never cached here, and this flush
				' removes them from the query as well.
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
		''' <summary>
		''' The entity whose Query receives every registered condition. TearOffWhereParameter reads
		''' it through its clause reference.
		''' </summary>
		Private _entity as BusinessEntity
		''' <summary>
		''' Created lazily by the TearOff property. The reset does not clear it, because it holds no
		''' per-query state.
		''' </summary>
		Private _tearOff as TearOffWhereParameter
		End Class

	''' <summary>
	''' Counterpart of WhereClause for aggregates. It caches one AggregateParameter per column and
	''' registers it in the same entity's Query through AddAggregateParameter.
	''' </summary>
	Public class AggregateClause

		''' <summary>
		''' Keeps the entity so that the tear-off properties can add aggregate parameters to its
		''' Query.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Lazily creates and reuses the aggregate tear-off, like WhereClause.TearOff.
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
		''' Creates and registers a new AggregateParameter on each property read. Reading a column
		''' twice here adds two aggregate entries for it.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			''' <summary>
			''' Builds the aggregate entry for id. Unlike the where tear-off, no operand is passed:
			''' only the column name and the SqlParameter.
			''' </summary>
			Public ReadOnly Property Id() As AggregateParameter
				Get
					' The local is named where, but the object is an AggregateParameter, and the
					' returned instance is the one that has been registered.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
					' Registering inside the getter means the aggregate list grows as soon as the
					' property is read.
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

			Public ReadOnly Property Ccostos() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ccostos, Parameters.Ccostos)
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

			Public ReadOnly Property Referencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Referencia, Parameters.Referencia)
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

			Public ReadOnly Property Ensamblado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ensamblado, Parameters.Ensamblado)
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

			Public ReadOnly Property Saldo_inicial() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Saldo_inicial, Parameters.Saldo_inicial)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Costo_inicial() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Costo_inicial, Parameters.Costo_inicial)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Saldo_acumulado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Saldo_acumulado, Parameters.Saldo_acumulado)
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

			Public ReadOnly Property Costo_mercancia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Costo_mercancia, Parameters.Costo_mercancia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ultimo_costo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ultimo_costo, Parameters.Ultimo_costo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Orden() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Orden, Parameters.Orden)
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

			Public ReadOnly Property Costo_inicial_ajustado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Costo_inicial_ajustado, Parameters.Costo_inicial_ajustado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Costo_mercancia_ajustado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Costo_mercancia_ajustado, Parameters.Costo_mercancia_ajustado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ultimo_costo_ajustado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ultimo_costo_ajustado, Parameters.Ultimo_costo_ajustado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference through which the tear-off reaches the clause's entity.
			''' </summary>
			Private _clause as AggregateClause
		End Class
#End Region	

		''' <summary>
		''' Returns one cached aggregate entry for id. It is created and registered on the first
		''' read only.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter 
			Get
				' The Nothing check keeps Aggregate.Id from adding a second entry when it is read
				' again.
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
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

		Public ReadOnly Property Ccostos() As AggregateParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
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

		Public ReadOnly Property Referencia() As AggregateParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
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

		Public ReadOnly Property Ensamblado() As AggregateParameter 
			Get
				If _Ensamblado_W Is Nothing Then
					_Ensamblado_W = TearOff.Ensamblado
				End If
				Return _Ensamblado_W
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

		Public ReadOnly Property Saldo_inicial() As AggregateParameter 
			Get
				If _Saldo_inicial_W Is Nothing Then
					_Saldo_inicial_W = TearOff.Saldo_inicial
				End If
				Return _Saldo_inicial_W
			End Get
		End Property

		Public ReadOnly Property Costo_inicial() As AggregateParameter 
			Get
				If _Costo_inicial_W Is Nothing Then
					_Costo_inicial_W = TearOff.Costo_inicial
				End If
				Return _Costo_inicial_W
			End Get
		End Property

		Public ReadOnly Property Saldo_acumulado() As AggregateParameter 
			Get
				If _Saldo_acumulado_W Is Nothing Then
					_Saldo_acumulado_W = TearOff.Saldo_acumulado
				End If
				Return _Saldo_acumulado_W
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

		Public ReadOnly Property Costo_mercancia() As AggregateParameter 
			Get
				If _Costo_mercancia_W Is Nothing Then
					_Costo_mercancia_W = TearOff.Costo_mercancia
				End If
				Return _Costo_mercancia_W
			End Get
		End Property

		Public ReadOnly Property Ultimo_costo() As AggregateParameter 
			Get
				If _Ultimo_costo_W Is Nothing Then
					_Ultimo_costo_W = TearOff.Ultimo_costo
				End If
				Return _Ultimo_costo_W
			End Get
		End Property

		Public ReadOnly Property Orden() As AggregateParameter 
			Get
				If _Orden_W Is Nothing Then
					_Orden_W = TearOff.Orden
				End If
				Return _Orden_W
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

		Public ReadOnly Property Costo_inicial_ajustado() As AggregateParameter 
			Get
				If _Costo_inicial_ajustado_W Is Nothing Then
					_Costo_inicial_ajustado_W = TearOff.Costo_inicial_ajustado
				End If
				Return _Costo_inicial_ajustado_W
			End Get
		End Property

		Public ReadOnly Property Costo_mercancia_ajustado() As AggregateParameter 
			Get
				If _Costo_mercancia_ajustado_W Is Nothing Then
					_Costo_mercancia_ajustado_W = TearOff.Costo_mercancia_ajustado
				End If
				Return _Costo_mercancia_ajustado_W
			End Get
		End Property

		Public ReadOnly Property Ultimo_costo_ajustado() As AggregateParameter 
			Get
				If _Ultimo_costo_ajustado_W Is Nothing Then
					_Ultimo_costo_ajustado_W = TearOff.Ultimo_costo_ajustado
				End If
				Return _Ultimo_costo_ajustado_W
			End Get
		End Property

			''' <summary>
			''' One aggregate cache slot per column. These fields are separate from the WhereClause
			''' fields of the same names, because each nested class has its own.
			''' </summary>
			Private _Id_W As AggregateParameter = Nothing
			Private _Bodega_W As AggregateParameter = Nothing
			Private _Ccostos_W As AggregateParameter = Nothing
			Private _Mes_W As AggregateParameter = Nothing
			Private _Referencia_W As AggregateParameter = Nothing
			Private _Numero_W As AggregateParameter = Nothing
			Private _Ensamblado_W As AggregateParameter = Nothing
			Private _Fecha_W As AggregateParameter = Nothing
			Private _Saldo_inicial_W As AggregateParameter = Nothing
			Private _Costo_inicial_W As AggregateParameter = Nothing
			Private _Saldo_acumulado_W As AggregateParameter = Nothing
			Private _Cantidad_W As AggregateParameter = Nothing
			Private _Valor_W As AggregateParameter = Nothing
			Private _Descuento_W As AggregateParameter = Nothing
			Private _Costo_mercancia_W As AggregateParameter = Nothing
			Private _Ultimo_costo_W As AggregateParameter = Nothing
			Private _Orden_W As AggregateParameter = Nothing
			Private _Anulado_W As AggregateParameter = Nothing
			Private _Costo_inicial_ajustado_W As AggregateParameter = Nothing
			Private _Costo_mercancia_ajustado_W As AggregateParameter = Nothing
			Private _Ultimo_costo_ajustado_W As AggregateParameter = Nothing

			''' <summary>
			''' Drops every cached aggregate entry and flushes the query's aggregate parameters,
			''' keeping the cache and the query in step in the same way as WhereClauseReset.
			''' </summary>
			Public Sub AggregateClauseReset()

		' After these assignments, each aggregate property creates and registers a new entry on
		' its next read.
		_Id_W = Nothing
		_Bodega_W = Nothing
		_Ccostos_W = Nothing
		_Mes_W = Nothing
		_Referencia_W = Nothing
		_Numero_W = Nothing
		_Ensamblado_W = Nothing
		_Fecha_W = Nothing
		_Saldo_inicial_W = Nothing
		_Costo_inicial_W = Nothing
		_Saldo_acumulado_W = Nothing
		_Cantidad_W = Nothing
		_Valor_W = Nothing
		_Descuento_W = Nothing
		_Costo_mercancia_W = Nothing
		_Ultimo_costo_W = Nothing
		_Orden_W = Nothing
		_Anulado_W = Nothing
		_Costo_inicial_ajustado_W = Nothing
		_Costo_mercancia_ajustado_W = Nothing
		_Ultimo_costo_ajustado_W = Nothing
				' Also removes the entries that were added through the tear-off, since those were
				' never cached.
				Me._entity.Query.FlushAggregateParameters()

			End Sub
	
		''' <summary>
		''' The entity whose Query collects the aggregate parameters.
		''' </summary>
		Private _entity as BusinessEntity
		Private _tearOff as TearOffAggregateParameter
		End Class	

#End Region	

#Region "Parameters"
		''' <summary>
		''' Factory for the SQL parameter of each column. Every read builds a new SqlParameter,
		''' because an ADO.NET SqlParameter may belong to only one parameter collection at a time,
		''' and commands, loads and conditions each add their own.
		''' </summary>
		Protected class Parameters 
		
			''' <summary>
			''' The key column id is sent as fixed-length Char with a size of 32.
			''' </summary>
			Public Shared ReadOnly Property Id() As SqlParameter
				Get
					Return New SqlParameter("@Id", SqlDbType.Char, 32)
				End Get
			End Property

			Public Shared ReadOnly Property Bodega() As SqlParameter
				Get
					' bodega is fixed-length Char with a size of 3. It is part of the three-column
					' key.
					Return New SqlParameter("@Bodega", SqlDbType.Char, 3)
				End Get
			End Property

			Public Shared ReadOnly Property Ccostos() As SqlParameter
				Get
					' ccostos is the only VarChar parameter. Its size of 20 is a maximum length,
					' not a fixed width.
					Return New SqlParameter("@Ccostos", SqlDbType.VarChar, 20)
				End Get
			End Property

			Public Shared ReadOnly Property Mes() As SqlParameter
				Get
					' mes is fixed-length Char with a size of 6.
					Return New SqlParameter("@Mes", SqlDbType.Char, 6)
				End Get
			End Property

			Public Shared ReadOnly Property Referencia() As SqlParameter
				Get
					Return New SqlParameter("@Referencia", SqlDbType.Char, 20)
				End Get
			End Property

			Public Shared ReadOnly Property Numero() As SqlParameter
				Get
					Return New SqlParameter("@Numero", SqlDbType.Char, 12)
				End Get
			End Property

			Public Shared ReadOnly Property Ensamblado() As SqlParameter
				Get
					' A size of 0 is passed for Int, DateTime and Decimal parameters, because
					' their storage size follows from the SqlDbType.
					Return New SqlParameter("@Ensamblado", SqlDbType.Int, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Fecha() As SqlParameter
				Get
					' fecha is sent as a DateTime.
					Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Saldo_inicial() As SqlParameter
				Get
					' The Decimal parameters are created with a size of 0, and neither precision
					' nor scale is set here.
					Return New SqlParameter("@Saldo_inicial", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Costo_inicial() As SqlParameter
				Get
					Return New SqlParameter("@Costo_inicial", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Saldo_acumulado() As SqlParameter
				Get
					Return New SqlParameter("@Saldo_acumulado", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Cantidad() As SqlParameter
				Get
					Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Valor() As SqlParameter
				Get
					Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Descuento() As SqlParameter
				Get
					Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Costo_mercancia() As SqlParameter
				Get
					Return New SqlParameter("@Costo_mercancia", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Ultimo_costo() As SqlParameter
				Get
					Return New SqlParameter("@Ultimo_costo", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Orden() As SqlParameter
				Get
					' orden, the third key column, is a 32-bit Int.
					Return New SqlParameter("@Orden", SqlDbType.Int, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Anulado() As SqlParameter
				Get
					Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Costo_inicial_ajustado() As SqlParameter
				Get
					Return New SqlParameter("@Costo_inicial_ajustado", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Costo_mercancia_ajustado() As SqlParameter
				Get
					Return New SqlParameter("@Costo_mercancia_ajustado", SqlDbType.Decimal, 0)
				End Get
			End Property

			Public Shared ReadOnly Property Ultimo_costo_ajustado() As SqlParameter
				Get
					Return New SqlParameter("@Ultimo_costo_ajustado", SqlDbType.Decimal, 0)
				End Get
			End Property

		End Class
#End Region	

#Region "ColumnNames"
		''' <summary>
		''' Database column names in lower case. They key every Get/Set call, every SourceColumn and
		''' both name-mapping tables.
		''' </summary>
		Public class ColumnNames
		
			Public Const Id As String = "id"
			Public Const Bodega As String = "bodega"
			Public Const Ccostos As String = "ccostos"
			Public Const Mes As String = "mes"
			Public Const Referencia As String = "referencia"
			Public Const Numero As String = "numero"
			Public Const Ensamblado As String = "ensamblado"
			Public Const Fecha As String = "fecha"
			Public Const Saldo_inicial As String = "saldo_inicial"
			Public Const Costo_inicial As String = "costo_inicial"
			Public Const Saldo_acumulado As String = "saldo_acumulado"
			Public Const Cantidad As String = "cantidad"
			Public Const Valor As String = "valor"
			Public Const Descuento As String = "descuento"
			Public Const Costo_mercancia As String = "costo_mercancia"
			Public Const Ultimo_costo As String = "ultimo_costo"
			Public Const Orden As String = "orden"
			Public Const Anulado As String = "anulado"
			Public Const Costo_inicial_ajustado As String = "costo_inicial_ajustado"
			Public Const Costo_mercancia_ajustado As String = "costo_mercancia_ajustado"
			Public Const Ultimo_costo_ajustado As String = "ultimo_costo_ajustado"

			''' <summary>
			''' Translates a column name into its property name. The table is built on the first
			''' call; for example, "saldo_inicial" returns "Saldo_inicial".
			''' </summary>
			Shared Public Function ToPropertyName(ByVal columnName As String) As String

				' The shared table is filled once and then reused by every later call on any
				' instance.
				If ht Is Nothing Then

					ht = new Hashtable
				
					' Keys are the lower-case column constants and values are the PropertyNames
					' constants, which differ from them only in the case of the first letter.
					ht(Id) = _costo_mercancia_2000.PropertyNames.Id
					ht(Bodega) = _costo_mercancia_2000.PropertyNames.Bodega
					ht(Ccostos) = _costo_mercancia_2000.PropertyNames.Ccostos
					ht(Mes) = _costo_mercancia_2000.PropertyNames.Mes
					ht(Referencia) = _costo_mercancia_2000.PropertyNames.Referencia
					ht(Numero) = _costo_mercancia_2000.PropertyNames.Numero
					ht(Ensamblado) = _costo_mercancia_2000.PropertyNames.Ensamblado
					ht(Fecha) = _costo_mercancia_2000.PropertyNames.Fecha
					ht(Saldo_inicial) = _costo_mercancia_2000.PropertyNames.Saldo_inicial
					ht(Costo_inicial) = _costo_mercancia_2000.PropertyNames.Costo_inicial
					ht(Saldo_acumulado) = _costo_mercancia_2000.PropertyNames.Saldo_acumulado
					ht(Cantidad) = _costo_mercancia_2000.PropertyNames.Cantidad
					ht(Valor) = _costo_mercancia_2000.PropertyNames.Valor
					ht(Descuento) = _costo_mercancia_2000.PropertyNames.Descuento
					ht(Costo_mercancia) = _costo_mercancia_2000.PropertyNames.Costo_mercancia
					ht(Ultimo_costo) = _costo_mercancia_2000.PropertyNames.Ultimo_costo
					ht(Orden) = _costo_mercancia_2000.PropertyNames.Orden
					ht(Anulado) = _costo_mercancia_2000.PropertyNames.Anulado
					ht(Costo_inicial_ajustado) = _costo_mercancia_2000.PropertyNames.Costo_inicial_ajustado
					ht(Costo_mercancia_ajustado) = _costo_mercancia_2000.PropertyNames.Costo_mercancia_ajustado
					ht(Ultimo_costo_ajustado) = _costo_mercancia_2000.PropertyNames.Ultimo_costo_ajustado

				End If
				
			
				' A name that is not in the table, such as "ID" (Hashtable keys are
				' case-sensitive), gives Nothing, which CType passes through as a Nothing string.
				Return CType(ht(columnName), String)
				
			End Function
			
            ''' <summary>
            ''' Shared lookup table for this direction only. PropertyNames keeps its own separate
            ''' table for the reverse mapping.
            ''' </summary>
            Shared Private ht As Hashtable = Nothing			
		End Class
#End Region	
	
#Region "PropertyNames"
		''' <summary>
		''' .NET property names of the typed accessors, one for each of the 21 columns.
		''' </summary>
		Public class PropertyNames
		
			Public Const Id As String = "Id"
			Public Const Bodega As String = "Bodega"
			Public Const Ccostos As String = "Ccostos"
			Public Const Mes As String = "Mes"
			Public Const Referencia As String = "Referencia"
			Public Const Numero As String = "Numero"
			Public Const Ensamblado As String = "Ensamblado"
			Public Const Fecha As String = "Fecha"
			Public Const Saldo_inicial As String = "Saldo_inicial"
			Public Const Costo_inicial As String = "Costo_inicial"
			Public Const Saldo_acumulado As String = "Saldo_acumulado"
			Public Const Cantidad As String = "Cantidad"
			Public Const Valor As String = "Valor"
			Public Const Descuento As String = "Descuento"
			Public Const Costo_mercancia As String = "Costo_mercancia"
			Public Const Ultimo_costo As String = "Ultimo_costo"
			Public Const Orden As String = "Orden"
			Public Const Anulado As String = "Anulado"
			Public Const Costo_inicial_ajustado As String = "Costo_inicial_ajustado"
			Public Const Costo_mercancia_ajustado As String = "Costo_mercancia_ajustado"
			Public Const Ultimo_costo_ajustado As String = "Ultimo_costo_ajustado"

			''' <summary>
			''' Reverse of ColumnNames.ToPropertyName; for example, "Orden" returns "orden". The
			''' table is built on the first call.
			''' </summary>
			Shared Public Function ToColumnName(ByVal propertyName As String) As String

				If ht Is Nothing Then

					ht = new Hashtable
				
					ht(Id) = _costo_mercancia_2000.ColumnNames.Id
					ht(Bodega) = _costo_mercancia_2000.ColumnNames.Bodega
					ht(Ccostos) = _costo_mercancia_2000.ColumnNames.Ccostos
					ht(Mes) = _costo_mercancia_2000.ColumnNames.Mes
					ht(Referencia) = _costo_mercancia_2000.ColumnNames.Referencia
					ht(Numero) = _costo_mercancia_2000.ColumnNames.Numero
					ht(Ensamblado) = _costo_mercancia_2000.ColumnNames.Ensamblado
					ht(Fecha) = _costo_mercancia_2000.ColumnNames.Fecha
					ht(Saldo_inicial) = _costo_mercancia_2000.ColumnNames.Saldo_inicial
					ht(Costo_inicial) = _costo_mercancia_2000.ColumnNames.Costo_inicial
					ht(Saldo_acumulado) = _costo_mercancia_2000.ColumnNames.Saldo_acumulado
					ht(Cantidad) = _costo_mercancia_2000.ColumnNames.Cantidad
					ht(Valor) = _costo_mercancia_2000.ColumnNames.Valor
					ht(Descuento) = _costo_mercancia_2000.ColumnNames.Descuento
					ht(Costo_mercancia) = _costo_mercancia_2000.ColumnNames.Costo_mercancia
					ht(Ultimo_costo) = _costo_mercancia_2000.ColumnNames.Ultimo_costo
					ht(Orden) = _costo_mercancia_2000.ColumnNames.Orden
					ht(Anulado) = _costo_mercancia_2000.ColumnNames.Anulado
					ht(Costo_inicial_ajustado) = _costo_mercancia_2000.ColumnNames.Costo_inicial_ajustado
					ht(Costo_mercancia_ajustado) = _costo_mercancia_2000.ColumnNames.Costo_mercancia_ajustado
					ht(Ultimo_costo_ajustado) = _costo_mercancia_2000.ColumnNames.Ultimo_costo_ajustado

				End If
				
			
				' An unknown or wrongly cased property name returns Nothing instead of throwing.
				Return CType(ht(propertyName), String)
				
			End Function
					
			''' <summary>
			''' Separate shared table. Building it does not build the ColumnNames table.
			''' </summary>
			Shared Private ht As Hashtable = Nothing			
		End Class
#End Region	

#Region "StringPropertyNames"
		''' <summary>
		''' Names of the s_ string accessors. Each is the property name with an "s_" prefix, for
		''' example "s_Fecha".
		''' </summary>
		Public class StringPropertyNames
		
			Public Const Id As String = "s_Id"
			Public Const Bodega As String = "s_Bodega"
			Public Const Ccostos As String = "s_Ccostos"
			Public Const Mes As String = "s_Mes"
			Public Const Referencia As String = "s_Referencia"
			Public Const Numero As String = "s_Numero"
			Public Const Ensamblado As String = "s_Ensamblado"
			Public Const Fecha As String = "s_Fecha"
			Public Const Saldo_inicial As String = "s_Saldo_inicial"
			Public Const Costo_inicial As String = "s_Costo_inicial"
			Public Const Saldo_acumulado As String = "s_Saldo_acumulado"
			Public Const Cantidad As String = "s_Cantidad"
			Public Const Valor As String = "s_Valor"
			Public Const Descuento As String = "s_Descuento"
			Public Const Costo_mercancia As String = "s_Costo_mercancia"
			Public Const Ultimo_costo As String = "s_Ultimo_costo"
			Public Const Orden As String = "s_Orden"
			Public Const Anulado As String = "s_Anulado"
			Public Const Costo_inicial_ajustado As String = "s_Costo_inicial_ajustado"
			Public Const Costo_mercancia_ajustado As String = "s_Costo_mercancia_ajustado"
			Public Const Ultimo_costo_ajustado As String = "s_Ultimo_costo_ajustado"

		End Class
#End Region		
	
#Region "Properties" 
		''' <summary>
		''' Typed accessor. Reading and writing go through the base GetString and SetString, keyed
		''' by the column name, so the property name itself is never used for lookup.
		''' </summary>
		Public Overridable Property Id As String
			Get
				' Reads the id column of the current row through the base class. What happens on a
				' null column is up to GetString.
				Return MyBase.GetString(ColumnNames.Id)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Id, Value)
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

		Public Overridable Property Ccostos As String
			Get
				Return MyBase.GetString(ColumnNames.Ccostos)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Ccostos, Value)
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

		Public Overridable Property Referencia As String
			Get
				Return MyBase.GetString(ColumnNames.Referencia)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Referencia, Value)
			End Set
		End Property

		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		''' <summary>
		''' Integer accessor for ensamblado, using GetInteger and SetInteger.
		''' </summary>
		Public Overridable Property Ensamblado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Ensamblado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Ensamblado, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime accessor for fecha. Callers that need to see or set a null value should use
		''' s_Fecha.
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
		''' Decimal accessor. The other ten Decimal columns below follow the same shape.
		''' </summary>
		Public Overridable Property Saldo_inicial As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Saldo_inicial)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Saldo_inicial, Value)
			End Set
		End Property

		Public Overridable Property Costo_inicial As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Costo_inicial)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Costo_inicial, Value)
			End Set
		End Property

		Public Overridable Property Saldo_acumulado As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Saldo_acumulado)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Saldo_acumulado, Value)
			End Set
		End Property

		Public Overridable Property Cantidad As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidad)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Cantidad, Value)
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

		Public Overridable Property Descuento As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Descuento)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Descuento, Value)
			End Set
		End Property

		Public Overridable Property Costo_mercancia As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Costo_mercancia)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Costo_mercancia, Value)
			End Set
		End Property

		Public Overridable Property Ultimo_costo As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Ultimo_costo)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Ultimo_costo, Value)
			End Set
		End Property

		''' <summary>
		''' Integer accessor for orden, one of the three key values used when loading and deleting.
		''' </summary>
		Public Overridable Property Orden As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Orden)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Orden, Value)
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

		Public Overridable Property Costo_inicial_ajustado As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Costo_inicial_ajustado)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Costo_inicial_ajustado, Value)
			End Set
		End Property

		Public Overridable Property Costo_mercancia_ajustado As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Costo_mercancia_ajustado)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Costo_mercancia_ajustado, Value)
			End Set
		End Property

		Public Overridable Property Ultimo_costo_ajustado As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Ultimo_costo_ajustado)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Ultimo_costo_ajustado, Value)
			End Set
		End Property


#End Region  
	
#Region "String Properties" 

		''' <summary>
		''' String view of id in which an empty string stands for a database null, in both
		''' directions.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				' The column is checked for null first, so a null id reads as String.Empty and the
				' base formatter is never asked to format it.
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' In Visual Basic, comparing Nothing with String.Empty using = gives True. A value
				' of Nothing therefore also sets the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' A non-empty value goes through the base string conversion, and the result is
					' then assigned through the typed Id property.
					Me.Id = MyBase.SetStringAsString(ColumnNames.Id, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Bodega As String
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
					Me.Bodega = MyBase.SetStringAsString(ColumnNames.Bodega, value)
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
					Me.Ccostos = MyBase.SetStringAsString(ColumnNames.Ccostos, value)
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
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, value)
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
					Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Numero As String
			Get
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, value)
				End If
			End Set
		End Property

		''' <summary>
		''' String view of an Integer column. Empty text sets null; any other text is converted by
		''' SetIntegerAsString and then stored through Ensamblado.
		''' </summary>
		Public Overridable Property s_Ensamblado As String
			Get
				If Me.IsColumnNull(ColumnNames.Ensamblado) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Ensamblado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Ensamblado)
				Else
					' Text such as " " is not empty, so it goes to the conversion rather than
					' becoming null.
					Me.Ensamblado = MyBase.SetIntegerAsString(ColumnNames.Ensamblado, value)
				End If
			End Set
		End Property

		''' <summary>
		''' String view of fecha. A null date reads as "", and other values are formatted by
		''' GetDateTimeAsString.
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
				End If
			End Set
		End Property

		''' <summary>
		''' String view of a Decimal column. The round trip is: null column to "", and "" back to
		''' null.
		''' </summary>
		Public Overridable Property s_Saldo_inicial As String
			Get
				If Me.IsColumnNull(ColumnNames.Saldo_inicial) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Saldo_inicial)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Saldo_inicial)
				Else
					Me.Saldo_inicial = MyBase.SetDecimalAsString(ColumnNames.Saldo_inicial, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Costo_inicial As String
			Get
				If Me.IsColumnNull(ColumnNames.Costo_inicial) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Costo_inicial)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Costo_inicial)
				Else
					Me.Costo_inicial = MyBase.SetDecimalAsString(ColumnNames.Costo_inicial, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Saldo_acumulado As String
			Get
				If Me.IsColumnNull(ColumnNames.Saldo_acumulado) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Saldo_acumulado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Saldo_acumulado)
				Else
					Me.Saldo_acumulado = MyBase.SetDecimalAsString(ColumnNames.Saldo_acumulado, value)
				End If
			End Set
		End Property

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
					Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, value)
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
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, value)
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
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Descuento)
				Else
					Me.Descuento = MyBase.SetDecimalAsString(ColumnNames.Descuento, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Costo_mercancia As String
			Get
				If Me.IsColumnNull(ColumnNames.Costo_mercancia) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Costo_mercancia)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Costo_mercancia)
				Else
					Me.Costo_mercancia = MyBase.SetDecimalAsString(ColumnNames.Costo_mercancia, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Ultimo_costo As String
			Get
				If Me.IsColumnNull(ColumnNames.Ultimo_costo) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Ultimo_costo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Ultimo_costo)
				Else
					Me.Ultimo_costo = MyBase.SetDecimalAsString(ColumnNames.Ultimo_costo, value)
				End If
			End Set
		End Property

		''' <summary>
		''' String view of orden. Setting it to "" nulls one of the key columns used by
		''' LoadByPrimaryKey and GetDeleteCommand.
		''' </summary>
		Public Overridable Property s_Orden As String
			Get
				If Me.IsColumnNull(ColumnNames.Orden) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Orden)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Orden)
				Else
					Me.Orden = MyBase.SetIntegerAsString(ColumnNames.Orden, value)
				End If
			End Set
		End Property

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
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Costo_inicial_ajustado As String
			Get
				If Me.IsColumnNull(ColumnNames.Costo_inicial_ajustado) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Costo_inicial_ajustado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Costo_inicial_ajustado)
				Else
					Me.Costo_inicial_ajustado = MyBase.SetDecimalAsString(ColumnNames.Costo_inicial_ajustado, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Costo_mercancia_ajustado As String
			Get
				If Me.IsColumnNull(ColumnNames.Costo_mercancia_ajustado) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Costo_mercancia_ajustado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Costo_mercancia_ajustado)
				Else
					Me.Costo_mercancia_ajustado = MyBase.SetDecimalAsString(ColumnNames.Costo_mercancia_ajustado, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Last string accessor, with the same empty-means-null rule as the others.
		''' </summary>
		Public Overridable Property s_Ultimo_costo_ajustado As String
			Get
				If Me.IsColumnNull(ColumnNames.Ultimo_costo_ajustado) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Ultimo_costo_ajustado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Ultimo_costo_ajustado)
				Else
					Me.Ultimo_costo_ajustado = MyBase.SetDecimalAsString(ColumnNames.Ultimo_costo_ajustado, value)
				End If
			End Set
		End Property


#End Region  

#Region "Where Clause"
		''' <summary>
		''' Entry point for building filters. The clause is created on first use and kept until
		''' FlushData clears it.
		''' </summary>
		Public ReadOnly Property Where() As WhereClause
			Get
				' Reusing one clause keeps the per-column caches, so Where.Id returns the same
				' parameter across calls.
				If _whereClause Is Nothing Then
					_whereClause = New WhereClause(Me)
				End If
		
				Return _whereClause
			End Get
		End Property
		
		''' <summary>
		''' Entry point for aggregate queries. It is created lazily and cleared by FlushData, like
		''' Where.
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
		''' Both clause caches start empty, and FlushData sets them back to Nothing.
		''' </summary>
		Private _whereClause as WhereClause = Nothing
		Private _aggregateClause as AggregateClause = Nothing		
#End Region		


		''' <summary>
		''' Supplies the insert command to the base class, which runs it. It calls the Insert stored
		''' procedure with every column bound to the row.
		''' </summary>
		Protected Overrides Function GetInsertCommand() As IDbCommand
		
			Dim cmd As SqlCommand = New SqlCommand
			cmd.CommandType = CommandType.StoredProcedure
			' The procedure name is formed the same way as in LoadAll: the schema prefix is placed
			' inside the brackets.
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_costo_mercancia_2000Insert]" 
			
			' Binds all 21 columns, so the Insert procedure must declare a parameter with each "@"
			' name.
			CreateParameters(cmd)
			Return cmd
		
		End Function
		
		''' <summary>
		''' Update command. It uses the same full parameter set as insert, so the Update procedure
		''' receives every column, key columns included.
		''' </summary>
		Protected Overrides Function GetUpdateCommand() As IDbCommand
			Dim cmd As SqlCommand = New SqlCommand		
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_costo_mercancia_2000Update]" 
		
			' Sharing CreateParameters keeps the insert and update parameter lists identical. A
			' column added to one is also added to the other.
			CreateParameters(cmd)
			Return cmd
		
		End Function	
		
		''' <summary>
		''' Delete command. Only the three key columns are bound, matching the arguments of
		''' LoadByPrimaryKey.
		''' </summary>
		Protected Overrides Function GetDeleteCommand() As IDbCommand
		
			Dim cmd As SqlCommand = New SqlCommand
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_costo_mercancia_2000Delete]" 

			Dim p As SqlParameter
			' SourceColumn ties the parameter to the id column of the row being deleted, and each
			' execution takes its value from the Current version.
			p = cmd.Parameters.Add(Parameters.Id)
			p.SourceColumn = ColumnNames.Id
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Bodega)
			p.SourceColumn = ColumnNames.Bodega
			p.SourceVersion = DataRowVersion.Current

			' Orden completes the key. Bodega above is the second part, and Id the first.
			p = cmd.Parameters.Add(Parameters.Orden)
			p.SourceColumn = ColumnNames.Orden
			p.SourceVersion = DataRowVersion.Current


			Return cmd
		
		End Function	
		
		''' <summary>
		''' Adds one parameter for each of the 21 columns to the given command. Each parameter is
		''' new and is mapped to its column, using the Current row version.
		''' </summary>
		Private Sub CreateParameters(ByVal cmd As SqlCommand)
		
			Dim p As SqlParameter
			' With CommandType.StoredProcedure, SqlClient passes the parameters by their "@"
			' names, so the order in which they are added does not have to match the procedure's
			' declaration order.
			p = cmd.Parameters.Add(Parameters.Id)
			p.SourceColumn = ColumnNames.Id
			p.SourceVersion = DataRowVersion.Current

			p = cmd.Parameters.Add(Parameters.Bodega)
			p.SourceColumn = ColumnNames.Bodega
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Ccostos)
			p.SourceColumn = ColumnNames.Ccostos
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Mes)
			p.SourceColumn = ColumnNames.Mes
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Referencia)
			p.SourceColumn = ColumnNames.Referencia
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Numero)
			p.SourceColumn = ColumnNames.Numero
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Ensamblado)
			p.SourceColumn = ColumnNames.Ensamblado
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Fecha)
			p.SourceColumn = ColumnNames.Fecha
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Saldo_inicial)
			p.SourceColumn = ColumnNames.Saldo_inicial
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Costo_inicial)
			p.SourceColumn = ColumnNames.Costo_inicial
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Saldo_acumulado)
			p.SourceColumn = ColumnNames.Saldo_acumulado
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Cantidad)
			p.SourceColumn = ColumnNames.Cantidad
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Valor)
			p.SourceColumn = ColumnNames.Valor
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Descuento)
			p.SourceColumn = ColumnNames.Descuento
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Costo_mercancia)
			p.SourceColumn = ColumnNames.Costo_mercancia
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Ultimo_costo)
			p.SourceColumn = ColumnNames.Ultimo_costo
			p.SourceVersion = DataRowVersion.Current


			' Orden is bound here like any other column, so an update also sends the key values as
			' they are in the current row.
			p = cmd.Parameters.Add(Parameters.Orden)
			p.SourceColumn = ColumnNames.Orden
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Anulado)
			p.SourceColumn = ColumnNames.Anulado
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Costo_inicial_ajustado)
			p.SourceColumn = ColumnNames.Costo_inicial_ajustado
			p.SourceVersion = DataRowVersion.Current


			p = cmd.Parameters.Add(Parameters.Costo_mercancia_ajustado)
			p.SourceColumn = ColumnNames.Costo_mercancia_ajustado
			p.SourceVersion = DataRowVersion.Current


			' The final binding covers the last of the 21 columns, completing the set that the
			' Insert and Update procedures receive.
			p = cmd.Parameters.Add(Parameters.Ultimo_costo_ajustado)
			p.SourceColumn = ColumnNames.Ultimo_costo_ajustado
			p.SourceVersion = DataRowVersion.Current


		End Sub	
	
End Class
