' Gives a row-mapped SQL Server entity base over the ensamble2 table, built on the dOOdads
' SqlClientEntity. Loads and saves run through stored procedures whose names combine
' SchemaStoredProcedure with a proc_ensamble2 suffix. Typed and string-form properties read and
' write the current row through column names from ColumnNames. Query filters and aggregates are
' gathered by the nested WhereClause and AggregateClause objects, which register parameters on the
' entity's Query as they are first read. Parameters creates a fresh SqlParameter on every access,
' so each query or command gets its own instances.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers use a derived class; every member here is generated per column
''' and relies on the base entity's row storage and Query object.
''' </summary>
Public MustInherit Class _ensamble2
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Collects equality filters for the owning entity's Query; each column property registers its
    ''' WhereParameter at most once until WhereClauseReset clears the cache.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is held so that every parameter created through the tear-off is added to that
        ''' entity's Query, not to some shared one.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created on first use and then reused, so every cached column property below goes through
        ''' the same tear-off bound to this clause.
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
		''' Unlike the cached properties on WhereClause, each read here builds and registers a new
		''' parameter, so reading Id twice adds two Id conditions; this is the way to filter one
		''' column more than once, for example a lower and an upper bound.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' Pairs the column name with a fresh typed SqlParameter and the Equal operand, adds it
			''' to the entity's Query, then returns it so the caller can set its value or change it
			''' further.
			''' </summary>
			Public ReadOnly Property Id() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Same pattern as Id: one new Anulado condition is registered on every read.
			''' </summary>
			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Proveedor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Proveedor, Parameters.Proveedor, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Color() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Color, Parameters.Color, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Observacion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Observacion, Parameters.Observacion, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DESCUENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PRECIOVENTA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PRECIOVENTA, Parameters.PRECIOVENTA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CCOSTOS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Orden() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Orden, Parameters.Orden, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Reaches the owning entity through the clause, which is why the tear-off can get at
			''' the clause's private _entity field.
			''' </summary>
			Private _clause as WhereClause
		End Class
#End Region
		
		''' <summary>
		''' The first read takes a parameter from the tear-off, which also registers it on the
		''' Query; later reads return the same object, so setting its value again changes the
		''' existing condition instead of adding a second one.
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
		''' Cached like Id; a second Anulado filter on the same query has to come from
		''' TearOff.Anulado.
		''' </summary>
		Public ReadOnly Property Anulado() As WhereParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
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

		Public ReadOnly Property Referencia() As WhereParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
			End Get
		End Property

		''' <summary>
		''' Descripcion follows the same cache-then-register pattern, so the filter exists in the
		''' Query from the first read even if no value is ever assigned.
		''' </summary>
		Public ReadOnly Property Descripcion() As WhereParameter 
			Get
				If _Descripcion_W Is Nothing Then
					_Descripcion_W = TearOff.Descripcion
				End If
				Return _Descripcion_W
			End Get
		End Property

		Public ReadOnly Property Proveedor() As WhereParameter 
			Get
				If _Proveedor_W Is Nothing Then
					_Proveedor_W = TearOff.Proveedor
				End If
				Return _Proveedor_W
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

		Public ReadOnly Property Color() As WhereParameter 
			Get
				If _Color_W Is Nothing Then
					_Color_W = TearOff.Color
				End If
				Return _Color_W
			End Get
		End Property

		Public ReadOnly Property Observacion() As WhereParameter 
			Get
				If _Observacion_W Is Nothing Then
					_Observacion_W = TearOff.Observacion
				End If
				Return _Observacion_W
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As WhereParameter 
			Get
				If _DESCUENTO_W Is Nothing Then
					_DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return _DESCUENTO_W
			End Get
		End Property

		Public ReadOnly Property PRECIOVENTA() As WhereParameter 
			Get
				If _PRECIOVENTA_W Is Nothing Then
					_PRECIOVENTA_W = TearOff.PRECIOVENTA
				End If
				Return _PRECIOVENTA_W
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As WhereParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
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

		''' <summary>
		''' One cache slot per column; Nothing means no parameter for that column has been
		''' registered through this clause since the last reset.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Numero_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Proveedor_W As WhereParameter = Nothing
		Private _Cantidad_W As WhereParameter = Nothing
		Private _Color_W As WhereParameter = Nothing
		Private _Observacion_W As WhereParameter = Nothing
		Private _DESCUENTO_W As WhereParameter = Nothing
		Private _PRECIOVENTA_W As WhereParameter = Nothing
		Private _CCOSTOS_W As WhereParameter = Nothing
		Private _Orden_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached slot and then flushes the Query, so the cache and the Query's
		''' parameter list go empty together; clearing only the slots would leave the old conditions
		''' in the Query, and flushing only would leave properties returning parameters the Query no
		''' longer holds.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Anulado_W = Nothing
		_Numero_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Proveedor_W = Nothing
		_Cantidad_W = Nothing
		_Color_W = Nothing
		_Observacion_W = Nothing
		_DESCUENTO_W = Nothing
		_PRECIOVENTA_W = Nothing
		_CCOSTOS_W = Nothing
		_Orden_W = Nothing
				' Also removes any parameters added directly through TearOff, since those live
				' only in the Query and not in the cache.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class	

    ''' <summary>
    ''' Built lazily once per entity and reused until FlushData drops it, so all filters set through
    ''' Where between loads accumulate on the same Query.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property
	
	Private _whereClause As WhereClause = Nothing	
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate parameters: cached per-column properties register one
    ''' AggregateParameter each, and the tear-off registers a new one per read.
    ''' </summary>
    Public Class AggregateClause

	    ''' <summary>
	    ''' The entity is kept so its Query receives the aggregate parameters made by the tear-off.
	    ''' </summary>
	    Public Sub New(ByVal entity As BusinessEntity)		
		    	Me._entity = entity
		End Sub
		
		''' <summary>
		''' The first read creates and registers the Id aggregate through TearOff; later reads
		''' return that same parameter, so its settings are changed in place rather than added
		''' again.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id					
				End If
				Return _Id_W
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

		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero					
				End If
				Return _Numero_W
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

		Public ReadOnly Property Proveedor() As AggregateParameter 
			Get
				If _Proveedor_W Is Nothing Then
					_Proveedor_W = TearOff.Proveedor					
				End If
				Return _Proveedor_W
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

		Public ReadOnly Property Color() As AggregateParameter 
			Get
				If _Color_W Is Nothing Then
					_Color_W = TearOff.Color					
				End If
				Return _Color_W
			End Get
		End Property

		Public ReadOnly Property Observacion() As AggregateParameter 
			Get
				If _Observacion_W Is Nothing Then
					_Observacion_W = TearOff.Observacion					
				End If
				Return _Observacion_W
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As AggregateParameter 
			Get
				If _DESCUENTO_W Is Nothing Then
					_DESCUENTO_W = TearOff.DESCUENTO					
				End If
				Return _DESCUENTO_W
			End Get
		End Property

		Public ReadOnly Property PRECIOVENTA() As AggregateParameter 
			Get
				If _PRECIOVENTA_W Is Nothing Then
					_PRECIOVENTA_W = TearOff.PRECIOVENTA					
				End If
				Return _PRECIOVENTA_W
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As AggregateParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS					
				End If
				Return _CCOSTOS_W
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


		''' <summary>
		''' One cached aggregate per column; Nothing means none has been registered through this
		''' clause since the last reset.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Numero_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Proveedor_W As AggregateParameter = Nothing
		Private _Cantidad_W As AggregateParameter = Nothing
		Private _Color_W As AggregateParameter = Nothing
		Private _Observacion_W As AggregateParameter = Nothing
		Private _DESCUENTO_W As AggregateParameter = Nothing
		Private _PRECIOVENTA_W As AggregateParameter = Nothing
		Private _CCOSTOS_W As AggregateParameter = Nothing
		Private _Orden_W As AggregateParameter = Nothing


		''' <summary>
		''' Drops the cached aggregates and flushes them from the Query in one step, keeping the
		''' cache and the Query consistent the same way WhereClauseReset does.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Anulado_W = Nothing
		_Numero_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Proveedor_W = Nothing
		_Cantidad_W = Nothing
		_Color_W = Nothing
		_Observacion_W = Nothing
		_DESCUENTO_W = Nothing
		_PRECIOVENTA_W = Nothing
		_CCOSTOS_W = Nothing
		_Orden_W = Nothing
			' Also discards aggregates added straight through TearOff, which were never cached.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter

		''' <summary>
		''' Lazily created and reused, so every cached aggregate property goes through one tear-off
		''' tied to this clause.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' Each property read creates a new AggregateParameter for its column and adds it to the
		''' Query, so repeated reads add repeated aggregates.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		
			''' <summary>
			''' No operand is passed here, unlike the where tear-off; the parameter carries only the
			''' column name and its typed SqlParameter.
			''' </summary>
			Public ReadOnly Property Id() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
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

			Public ReadOnly Property Numero() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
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

			Public ReadOnly Property Proveedor() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Proveedor, Parameters.Proveedor)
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

			Public ReadOnly Property Color() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Color, Parameters.Color)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Observacion() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Observacion, Parameters.Observacion)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DESCUENTO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PRECIOVENTA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PRECIOVENTA, Parameters.PRECIOVENTA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CCOSTOS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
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


			''' <summary>
			''' Back-reference used to reach the owning entity's Query through the clause's private
			''' field.
			''' </summary>
			Private _clause as AggregateClause
		End Class
	End Class	

    ''' <summary>
    ''' Created on first access and kept until FlushData clears it, so aggregates accumulate across
    ''' calls on one entity.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    Private _aggregateClause As AggregateClause = Nothing
#End Region	

    ''' <summary>
    ''' QuerySource and MappingName are both set to the table name; the base class uses them when it
    ''' builds dynamic queries and maps loaded rows.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "ensamble2"
        Me.MappingName = "ensamble2"
    End Sub

	''' <summary>
	''' Only defers to the base; it is kept Overridable here so derived classes can set defaults on
	''' a new row after calling MyBase.AddNew.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' The clause objects are dropped before the base clears its data, so the next Where or
	''' Aggregate access builds fresh clauses with empty caches instead of returning parameters from
	''' the previous query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Loads every row through the LoadAll procedure; the Boolean comes straight from LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' Nothing is passed as the parameter list because the LoadAll procedure takes no
		' arguments.
		Dim parameters As ListDictionary = Nothing

		
    	' The schema prefix is placed inside the brackets, so the procedure name is sent as one
    	' bracketed identifier.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ensamble2LoadAll]", parameters, CommandType.StoredProcedure)

	End Function

	''' <summary>
	''' Overridable so derived classes can add behaviour around a single-row load by key.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The dictionary is keyed by a fresh @Id SqlParameter from Parameters and holds the
		' requested value, which LoadFromSql binds to the procedure call.
		parameters.Add(_ensamble2.Parameters.Id, Id)
				
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ensamble2LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property returns a new SqlParameter instead of a shared one, because one SqlParameter
	''' can belong to only one command's parameter collection at a time; reusing an instance across
	''' commands would fail when it was added the second time.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' A size of 0 is passed for fixed-width types such as Int, where the size is taken from
		''' the type itself.
		''' </summary>
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return new SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return new SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Char with size 12 is fixed-width, so values come back padded with trailing
				' spaces to 12 characters when shorter.
				Return new SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return new SqlParameter("@Referencia", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return new SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property Proveedor As SqlParameter
			Get
				Return new SqlParameter("@Proveedor", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cantidad As SqlParameter
			Get
				' Decimal is given size 0 and no precision or scale here; those are left to
				' ADO.NET and the procedure's declaration.
				Return new SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Color As SqlParameter
			Get
				Return new SqlParameter("@Color", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Observacion As SqlParameter
			Get
				' The 4000 length is the largest size given to any parameter here; Observacion is
				' the longest text column this class sends.
				Return new SqlParameter("@Observacion", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property DESCUENTO As SqlParameter
			Get
				Return new SqlParameter("@DESCUENTO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property PRECIOVENTA As SqlParameter
			Get
				Return new SqlParameter("@PRECIOVENTA", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CCOSTOS As SqlParameter
			Get
				Return new SqlParameter("@CCOSTOS", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Orden As SqlParameter
			Get
				Return new SqlParameter("@Orden", SqlDbType.Int, 0)
			End Get
		End Property
		
	End Class	
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Holds the database column names, which differ in case from the property names for most
	''' columns, for example id against Id; every Get/Set call and SourceColumn mapping uses these
	''' constants.
	''' </summary>
	Public class ColumnNames 
	
		Public Const Id As String = "id"
		Public Const Anulado As String = "anulado"
		Public Const Numero As String = "numero"
		Public Const Referencia As String = "referencia"
		Public Const Descripcion As String = "descripcion"
		Public Const Proveedor As String = "proveedor"
		Public Const Cantidad As String = "cantidad"
		Public Const Color As String = "color"
		Public Const Observacion As String = "observacion"
		Public Const DESCUENTO As String = "DESCUENTO"
		Public Const PRECIOVENTA As String = "PRECIOVENTA"
		Public Const CCOSTOS As String = "CCOSTOS"
		Public Const Orden As String = "orden"

		''' <summary>
		''' Converts a database column name to the matching property name through a lookup table
		''' built on first call.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' Filled once and kept in the shared field, so later calls skip the thirteen
			' assignments.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _ensamble2.PropertyNames.Id
				ht(Anulado) = _ensamble2.PropertyNames.Anulado
				ht(Numero) = _ensamble2.PropertyNames.Numero
				ht(Referencia) = _ensamble2.PropertyNames.Referencia
				ht(Descripcion) = _ensamble2.PropertyNames.Descripcion
				ht(Proveedor) = _ensamble2.PropertyNames.Proveedor
				ht(Cantidad) = _ensamble2.PropertyNames.Cantidad
				ht(Color) = _ensamble2.PropertyNames.Color
				ht(Observacion) = _ensamble2.PropertyNames.Observacion
				ht(DESCUENTO) = _ensamble2.PropertyNames.DESCUENTO
				ht(PRECIOVENTA) = _ensamble2.PropertyNames.PRECIOVENTA
				ht(CCOSTOS) = _ensamble2.PropertyNames.CCOSTOS
				ht(Orden) = _ensamble2.PropertyNames.Orden

			End If
			
			' The Hashtable compares keys case-sensitively by default, so "id" returns "Id" while
			' "ID" or any unknown name finds no entry and the function returns Nothing.
			Return CType(ht(columnName), String)

		End Function

		''' <summary>
		''' Shared, so one table serves every instance and every derived class.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
	End Class	
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names as they appear on this class; for DESCUENTO, PRECIOVENTA and CCOSTOS they
	''' equal the column names, for the rest only the first letter differs in case.
	''' </summary>
	Public class PropertyNames 
	
		Public Const Id As String = "Id"
		Public Const Anulado As String = "Anulado"
		Public Const Numero As String = "Numero"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Proveedor As String = "Proveedor"
		Public Const Cantidad As String = "Cantidad"
		Public Const Color As String = "Color"
		Public Const Observacion As String = "Observacion"
		Public Const DESCUENTO As String = "DESCUENTO"
		Public Const PRECIOVENTA As String = "PRECIOVENTA"
		Public Const CCOSTOS As String = "CCOSTOS"
		Public Const Orden As String = "Orden"

		''' <summary>
		''' The reverse of ColumnNames.ToPropertyName, with its own shared table built on first use;
		''' an unmatched name gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _ensamble2.ColumnNames.Id
				ht(Anulado) = _ensamble2.ColumnNames.Anulado
				ht(Numero) = _ensamble2.ColumnNames.Numero
				ht(Referencia) = _ensamble2.ColumnNames.Referencia
				ht(Descripcion) = _ensamble2.ColumnNames.Descripcion
				ht(Proveedor) = _ensamble2.ColumnNames.Proveedor
				ht(Cantidad) = _ensamble2.ColumnNames.Cantidad
				ht(Color) = _ensamble2.ColumnNames.Color
				ht(Observacion) = _ensamble2.ColumnNames.Observacion
				ht(DESCUENTO) = _ensamble2.ColumnNames.DESCUENTO
				ht(PRECIOVENTA) = _ensamble2.ColumnNames.PRECIOVENTA
				ht(CCOSTOS) = _ensamble2.ColumnNames.CCOSTOS
				ht(Orden) = _ensamble2.ColumnNames.Orden

			End If
			
			' For example ToColumnName("Orden") returns "orden", while "orden" itself is not a key
			' and yields Nothing.
			Return CType(ht(propertyName), String)

		End Function

		Shared Private ht As Hashtable = Nothing		
		
	End Class	
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ properties below, which carry each column as text and treat an empty string
	''' as database NULL.
	''' </summary>
	Public class StringPropertyNames 
	
		Public Const Id As String = "s_Id"
		Public Const Anulado As String = "s_Anulado"
		Public Const Numero As String = "s_Numero"
		Public Const Referencia As String = "s_Referencia"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Proveedor As String = "s_Proveedor"
		Public Const Cantidad As String = "s_Cantidad"
		Public Const Color As String = "s_Color"
		Public Const Observacion As String = "s_Observacion"
		Public Const DESCUENTO As String = "s_DESCUENTO"
		Public Const PRECIOVENTA As String = "s_PRECIOVENTA"
		Public Const CCOSTOS As String = "s_CCOSTOS"
		Public Const Orden As String = "s_Orden"

	End Class	
	#End Region		

	#Region "Properties" 
		''' <summary>
		''' Typed accessors read and write the current row's column through the base Get/Set helpers
		''' keyed by ColumnNames, so a rename must change the constant, not these bodies.
		''' </summary>
		Public Overridable Property Id As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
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

		''' <summary>
		''' Numero is a Char(12) column, so a value read back may carry trailing spaces that were
		''' not in the value written.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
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

		Public Overridable Property Proveedor As String
			Get
				Return MyBase.GetString(ColumnNames.Proveedor)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Proveedor, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal columns use the base decimal helpers; how a NULL column reads through this typed
		''' getter is decided by the base class, and the s_ form below checks for NULL explicitly.
		''' </summary>
		Public Overridable Property Cantidad As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidad)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Cantidad, Value)
			End Set
		End Property

		Public Overridable Property Color As String
			Get
				Return MyBase.GetString(ColumnNames.Color)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Color, Value)
			End Set
		End Property

		Public Overridable Property Observacion As String
			Get
				Return MyBase.GetString(ColumnNames.Observacion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Observacion, Value)
			End Set
		End Property

		Public Overridable Property DESCUENTO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.DESCUENTO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.DESCUENTO, Value)
			End Set
		End Property

		Public Overridable Property PRECIOVENTA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.PRECIOVENTA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.PRECIOVENTA, Value)
			End Set
		End Property

		Public Overridable Property CCOSTOS As String
			Get
				Return MyBase.GetString(ColumnNames.CCOSTOS)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CCOSTOS, Value)
			End Set
		End Property

		Public Overridable Property Orden As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Orden)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Orden, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String view of Id: NULL reads as an empty string, and writing an empty string sets NULL,
		''' which gives form fields a round trip between blank and NULL.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				' The NULL check comes first so the base conversion is never asked to format a
				' NULL value.
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' VB string equality treats Nothing as equal to String.Empty, so assigning Nothing
				' also sets the column to NULL rather than failing.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' The converted value is assigned through the Overridable Id property rather
					' than stored directly, so a derived class that overrides Id's setter also
					' sees values that arrive as text.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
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
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Text columns follow the same rule: an empty or Nothing value becomes NULL, so an empty
		''' string can never be stored in Numero through this property.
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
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

		Public Overridable Property s_Proveedor As String
			Get
				If Me.IsColumnNull(ColumnNames.Proveedor) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Proveedor)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Proveedor)
				Else
					Me.Proveedor = MyBase.SetStringAsString(ColumnNames.Proveedor, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The text is handed to the base decimal conversion, and the result is written through the
		''' Overridable Cantidad property; parsing and failure on bad text are left to that base
		''' helper.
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

		Public Overridable Property s_Color As String
			Get
				If Me.IsColumnNull(ColumnNames.Color) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Color)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Color)
				Else
					Me.Color = MyBase.SetStringAsString(ColumnNames.Color, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Observacion As String
			Get
				If Me.IsColumnNull(ColumnNames.Observacion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Observacion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Observacion)
				Else
					Me.Observacion = MyBase.SetStringAsString(ColumnNames.Observacion, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DESCUENTO As String
			Get
				If Me.IsColumnNull(ColumnNames.DESCUENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DESCUENTO)
				Else
					Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_PRECIOVENTA As String
			Get
				If Me.IsColumnNull(ColumnNames.PRECIOVENTA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.PRECIOVENTA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.PRECIOVENTA)
				Else
					Me.PRECIOVENTA = MyBase.SetDecimalAsString(ColumnNames.PRECIOVENTA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CCOSTOS As String
			Get
				If Me.IsColumnNull(ColumnNames.CCOSTOS) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CCOSTOS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CCOSTOS)
				Else
					Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null-to-empty mapping as s_Id; a blank value clears Orden to NULL instead of
		''' storing zero.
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
					Me.Orden = MyBase.SetIntegerAsString(ColumnNames.Orden, Value)
				End If
			End Set
		End Property


	#End Region  	

	''' <summary>
	''' Builds the insert command; it is called by the base class when saving new rows, with
	''' parameter values taken from each row through SourceColumn.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ensamble2Insert]" 
    
		' Adds all thirteen column parameters, including Id, so the Insert procedure must declare
		' every one of them.
		Me.CreateParameters(cmd)

		Dim p As SqlParameter
		' Looked up by name from a fresh @Id parameter, which is why the Parameters properties can
		' be read just for their names.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		' Made Output so the Id the procedure produces comes back through the parameter; because
		' its SourceColumn is id, the value can be written back into the inserted row.
		p.Direction = ParameterDirection.Output

		Return cmd
   
	End Function
	
	''' <summary>
	''' The update sends every column with its current value, Id included as an input, so the Update
	''' procedure identifies the row by the Id it receives.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ensamble2Update]" 
				
		' Shares CreateParameters with the insert, so the two procedures must take the same
		' parameter list; only the insert changes Id's direction.
		CreateParameters(cmd)

		Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ensamble2Delete]" 
				
		Dim p As SqlParameter
		' Add returns the same parameter it was given, letting the mapping be set on it directly.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		' For a deleted DataRow the Current version may not be readable, so this choice depends on
		' how the base class passes rows to the delete command.
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function
	
	''' <summary>
	''' Binds each column's parameter to the same-named DataRow column so the adapter fills values
	''' per row; the order here is the order the parameters are sent to the procedure.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		' Current means the values sent are the edited ones, not the values the row had when
		' loaded.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Proveedor)
		p.SourceColumn = ColumnNames.Proveedor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cantidad)
		p.SourceColumn = ColumnNames.Cantidad
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Color)
		p.SourceColumn = ColumnNames.Color
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Observacion)
		p.SourceColumn = ColumnNames.Observacion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DESCUENTO)
		p.SourceColumn = ColumnNames.DESCUENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PRECIOVENTA)
		p.SourceColumn = ColumnNames.PRECIOVENTA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current

		' Orden is the last of thirteen; a column added to the table needs a matching block here
		' as well as entries in Parameters and ColumnNames.
		p = cmd.Parameters.Add(Parameters.Orden)
		p.SourceColumn = ColumnNames.Orden
		p.SourceVersion = DataRowVersion.Current


	End Sub

End Class
