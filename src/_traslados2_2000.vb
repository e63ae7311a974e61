Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Line items of traslados1_2000 (Numero as its key): the product-line columns that every _2000 detail table shares, typed as in remision2_2000.
''' </summary>
Public MustInherit Class _traslados2_2000
    Inherits SqlClientEntity

	''' <summary>
	''' Sets both QuerySource and MappingName to traslados2_2000. This is the same name that appears
	''' inside every stored-procedure name the class builds, so the entity, its where and aggregate
	''' queries and its insert, update and delete procedures all refer to one table name.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "traslados2_2000"
		Me.MappingName = "traslados2_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions for the owning entity. Each column property hands out one
    ''' WhereParameter, which is cached per clause, while the TearOff object underneath creates a
    ''' new one on every access. Both routes register the parameter in the entity's Query when it is
    ''' created, so merely reading a property adds a condition.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Factory for where parameters. Each property read makes a fresh WhereParameter from the
        ''' column's name and a new SqlParameter, adds it to the owning entity's Query, and returns
        ''' it. Reading TearOff.Valor twice therefore registers two separate conditions on Valor,
        ''' which the cached properties of WhereClause can never produce.
        ''' </summary>
        Public class TearOffWhereParameter

            ''' <summary>
            ''' Keeps the clause so the properties can reach its private _entity; a nested class in
            ''' VB may read the private members of the class that contains it.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


			Public ReadOnly Property Id() As WhereParameter
				Get
					' Pairs the column name "Id" with a freshly built @Id Int parameter. Nothing
					' is cached here, so each read allocates and registers a new condition.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
					' Registration happens before the caller configures the returned parameter, so
					' the Query holds the very object the caller goes on to set up.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Numero conditions use a Char parameter of size 12, the same declaration used
					' for saving the column.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Referencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Descripcion is the only column declared as VarChar; the other text columns are
			''' fixed-length Char.
			''' </summary>
			Public ReadOnly Property Descripcion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Valor, Cantidad, Descuento and Tarifaiva conditions all use a Decimal parameter of
			''' size 0.
			''' </summary>
			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cantidad() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Descuento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Tarifaiva is built exactly like Valor, with a Decimal parameter.
			''' </summary>
			Public ReadOnly Property Tarifaiva() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ensamblado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ensamblado, Parameters.Ensamblado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ccostos() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' UNIDADMEDIDA conditions use a Char parameter of size 15.
			''' </summary>
			Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference set once by the constructor; all twelve properties reach the entity
			''' through it.
			''' </summary>
			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' The first read takes a parameter from TearOff and caches it in _Id_W, and later reads
		''' return that same object. Configuring Where.Id in two separate statements therefore
		''' changes one condition rather than adding a second. The cache lasts until
		''' WhereClauseReset runs or the entity's FlushData drops the whole clause.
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
		''' Same lazy pattern as Id: a new TearOff parameter is created only while _Numero_W is
		''' Nothing.
		''' </summary>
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

		Public ReadOnly Property Descripcion() As WhereParameter 
			Get
				If _Descripcion_W Is Nothing Then
					_Descripcion_W = TearOff.Descripcion
				End If
				Return _Descripcion_W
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

		Public ReadOnly Property Cantidad() As WhereParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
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

		Public ReadOnly Property Tarifaiva() As WhereParameter 
			Get
				If _Tarifaiva_W Is Nothing Then
					_Tarifaiva_W = TearOff.Tarifaiva
				End If
				Return _Tarifaiva_W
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

		''' <summary>
		''' Last of the twelve cached properties; each backing field below belongs to exactly one of
		''' them.
		''' </summary>
		Public ReadOnly Property UNIDADMEDIDA() As WhereParameter 
			Get
				If _UNIDADMEDIDA_W Is Nothing Then
					_UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
				End If
				Return _UNIDADMEDIDA_W
			End Get
		End Property

		''' <summary>
		''' Nothing means no condition for this column has been handed out from this clause since
		''' its creation or the last reset.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Numero_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Cantidad_W As WhereParameter = Nothing
		Private _Descuento_W As WhereParameter = Nothing
		Private _Tarifaiva_W As WhereParameter = Nothing
		Private _Ensamblado_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Ccostos_W As WhereParameter = Nothing
		Private _UNIDADMEDIDA_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached parameter and then empties the Query's where list, and both halves
		''' are needed. Flushing alone would leave the fields pointing at parameters the Query no
		''' longer holds, so a later Where.Id would return an object that never reaches the query.
		''' Clearing the fields alone would leave the old conditions in the Query.
		''' </summary>
		Public Sub WhereClauseReset()

			_Id_W = Nothing
			_Numero_W = Nothing
			_Referencia_W = Nothing
			_Descripcion_W = Nothing
			_Valor_W = Nothing
			_Cantidad_W = Nothing
			_Descuento_W = Nothing
			_Tarifaiva_W = Nothing
			_Ensamblado_W = Nothing
			_Anulado_W = Nothing
			_Ccostos_W = Nothing
			_UNIDADMEDIDA_W = Nothing
				' Parameters obtained straight from TearOff are not tracked in any field of this
				' class, so clearing the fields above does nothing for them.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives every parameter. It is set once by the constructor,
		''' which the entity's Where property calls with Me.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created on first use and then reused, so the cached properties and any direct TearOff
		''' callers share one factory bound to this clause.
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
    ''' Mirrors WhereClause for aggregate expressions. It keeps the same lazy per-column cache on
    ''' top of a TearOff factory, but registers AggregateParameter objects through
    ''' AddAggregateParameter and resets through FlushAggregateParameters.
    ''' </summary>
    Public class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Lazily created factory, shared by the cached properties below and by callers that need
		''' more than one aggregate on the same column.
		''' </summary>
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
		''' Cached the first time it is read; a second read returns the same AggregateParameter
		''' rather than adding another aggregate on Id.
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

		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		''' <summary>
		''' Cantidad, like the other Decimal columns, is registered with a Decimal parameter of size
		''' 0.
		''' </summary>
		Public ReadOnly Property Cantidad() As AggregateParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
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

		Public ReadOnly Property Tarifaiva() As AggregateParameter 
			Get
				If _Tarifaiva_W Is Nothing Then
					_Tarifaiva_W = TearOff.Tarifaiva
				End If
				Return _Tarifaiva_W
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

		Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter 
			Get
				If _UNIDADMEDIDA_W Is Nothing Then
					_UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
				End If
				Return _UNIDADMEDIDA_W
			End Get
		End Property

		''' <summary>
		''' Stays Nothing until the matching property is first read after construction or after
		''' AggregateClauseReset.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Numero_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Cantidad_W As AggregateParameter = Nothing
		Private _Descuento_W As AggregateParameter = Nothing
		Private _Tarifaiva_W As AggregateParameter = Nothing
		Private _Ensamblado_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Ccostos_W As AggregateParameter = Nothing
		Private _UNIDADMEDIDA_W As AggregateParameter = Nothing

		''' <summary>
		''' Same two-step reset as WhereClauseReset. It drops every cached aggregate and then
		''' flushes the Query's aggregate list, so the next property read builds and registers a
		''' fresh aggregate.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Cantidad_W = Nothing
		_Descuento_W = Nothing
		_Tarifaiva_W = Nothing
		_Ensamblado_W = Nothing
		_Anulado_W = Nothing
		_Ccostos_W = Nothing
		_UNIDADMEDIDA_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Set only by the constructor, and reached from TearOffAggregateParameter through its
		''' _clause field.
		''' </summary>
		Private _entity As BusinessEntity

#Region "TearOff's"
		''' <summary>
		''' Each read builds a new AggregateParameter around a new SqlParameter and adds it to the
		''' entity's Query, so two reads of TearOff.Valor register two aggregates on Valor.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Id() As AggregateParameter
				Get
					' Built from the same column name and @Id parameter shape that the where
					' factory uses, but added to the aggregate list instead.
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

			Public ReadOnly Property Valor() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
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

			Public ReadOnly Property Descuento() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descuento, Parameters.Descuento)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tarifaiva() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva)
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

			Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Set by the constructor; gives the properties access to the clause's private _entity.
			''' </summary>
			Private _clause as AggregateClause
		End Class
#End Region	

    End Class
#End Region	

	''' <summary>
	''' Only delegates to the base; it adds no column defaults of its own.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub

    ''' <summary>
    ''' Both clause objects are dropped before the base flush. The next Where or Aggregate read then
    ''' builds a new clause with empty caches, instead of handing back parameters cached before the
    ''' flush.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
	

	''' <summary>
	''' Each property returns a brand-new SqlParameter on every read. This matters because an
	''' SqlParameter can belong to only one parameter collection. CreateParameters adds these to
	''' each new command and the where and aggregate factories wrap them, so a single shared
	''' instance would end up in more than one place.
	''' </summary>
	Protected class Parameters
		
		''' <summary>
		''' Int parameters carry size 0; the size only has meaning for the Char and VarChar
		''' declarations below.
		''' </summary>
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Declared as Char with size 12, the longest Numero text this parameter is set up
				' to carry.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				' Referencia and Ccostos share this Char declaration of size 20.
				Return New SqlParameter("@Referencia", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				' VarChar limited to 40 characters, unlike the fixed-length Char columns.
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Valor, Cantidad, Descuento and Tarifaiva all use this Decimal declaration with
				' size 0.
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cantidad As SqlParameter
			Get
				Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descuento As SqlParameter
			Get
				Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Tarifaiva As SqlParameter
			Get
				Return New SqlParameter("@Tarifaiva", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ensamblado As SqlParameter
			Get
				' Ensamblado and Anulado are sent as Int, matching the Integer properties below.
				Return New SqlParameter("@Ensamblado", SqlDbType.Int, 0)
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
		
		Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
			Get
				' Char of size 15; among the text columns only Numero is declared shorter.
				Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
			End Get
		End Property
		

	End Class
	
	''' <summary>
	''' Loads every row the LoadAll procedure returns. The procedure name is SchemaStoredProcedure
	''' followed by proc_traslados2_2000LoadAll, with the whole text wrapped in one pair of
	''' brackets.
	''' </summary>
	Public Function LoadAll() As Boolean
	
        ' Nothing rather than an empty dictionary, because the procedure is called with no
        ' arguments.
        Dim parms As ListDictionary = Nothing
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_traslados2_2000LoadAll]", parms, CommandType.StoredProcedure)
		
	End Function	

	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean
	
        Dim parms As ListDictionary = New ListDictionary()
		' The key is a fresh @Id SqlParameter and the value is the Integer argument; for example,
		' LoadByPrimaryKey(57) sends @Id = 57.
		parms.Add(Parameters.Id, Id)
		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_traslados2_2000LoadByPrimaryKey]", parms, CommandType.StoredProcedure)
		
	End Function	

#Region "Properties" 
	''' <summary>
	''' Typed access to the current row's Id column through the base GetInteger and SetInteger. The
	''' column is always addressed by its ColumnNames constant rather than by a literal.
	''' </summary>
	Public Overridable Property Id As Integer
		
		Get
			Return MyBase.GetInteger(ColumnNames.Id)
		End Get
		
		Set(ByVal value As Integer)
			MyBase.SetInteger(ColumnNames.Id, value)
		End Set
		
	End Property

	''' <summary>
	''' Text columns use GetString and SetString; Numero, Referencia, Descripcion, Ccostos and
	''' UNIDADMEDIDA all follow this shape.
	''' </summary>
	Public Overridable Property Numero As String
		
		Get
			Return MyBase.GetString(ColumnNames.Numero)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.Numero, value)
		End Set
		
	End Property

	Public Overridable Property Referencia As String
		
		Get
			Return MyBase.GetString(ColumnNames.Referencia)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.Referencia, value)
		End Set
		
	End Property

	Public Overridable Property Descripcion As String
		
		Get
			Return MyBase.GetString(ColumnNames.Descripcion)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.Descripcion, value)
		End Set
		
	End Property

	''' <summary>
	''' Decimal columns go through GetDecimal and SetDecimal; Valor, Cantidad, Descuento and
	''' Tarifaiva all share this pattern.
	''' </summary>
	Public Overridable Property Valor As Decimal
		
		Get
			Return MyBase.GetDecimal(ColumnNames.Valor)
		End Get
		
		Set(ByVal value As Decimal)
			MyBase.SetDecimal(ColumnNames.Valor, value)
		End Set
		
	End Property

	Public Overridable Property Cantidad As Decimal
		
		Get
			Return MyBase.GetDecimal(ColumnNames.Cantidad)
		End Get
		
		Set(ByVal value As Decimal)
			MyBase.SetDecimal(ColumnNames.Cantidad, value)
		End Set
		
	End Property

	Public Overridable Property Descuento As Decimal
		
		Get
			Return MyBase.GetDecimal(ColumnNames.Descuento)
		End Get
		
		Set(ByVal value As Decimal)
			MyBase.SetDecimal(ColumnNames.Descuento, value)
		End Set
		
	End Property

	Public Overridable Property Tarifaiva As Decimal
		
		Get
			Return MyBase.GetDecimal(ColumnNames.Tarifaiva)
		End Get
		
		Set(ByVal value As Decimal)
			MyBase.SetDecimal(ColumnNames.Tarifaiva, value)
		End Set
		
	End Property

	''' <summary>
	''' Ensamblado is Integer-typed like Id, and so is Anulado.
	''' </summary>
	Public Overridable Property Ensamblado As Integer
		
		Get
			Return MyBase.GetInteger(ColumnNames.Ensamblado)
		End Get
		
		Set(ByVal value As Integer)
			MyBase.SetInteger(ColumnNames.Ensamblado, value)
		End Set
		
	End Property

	Public Overridable Property Anulado As Integer
		
		Get
			Return MyBase.GetInteger(ColumnNames.Anulado)
		End Get
		
		Set(ByVal value As Integer)
			MyBase.SetInteger(ColumnNames.Anulado, value)
		End Set
		
	End Property

	Public Overridable Property Ccostos As String
		
		Get
			Return MyBase.GetString(ColumnNames.Ccostos)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.Ccostos, value)
		End Set
		
	End Property

	Public Overridable Property UNIDADMEDIDA As String
		
		Get
			Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.UNIDADMEDIDA, value)
		End Set
		
	End Property

#End Region	

#Region "String Properties" 

	''' <summary>
	''' Text form of Id. A null column reads as an empty string, so the base conversion is only
	''' called when a value exists.
	''' </summary>
	Public Overridable Property s_Id As String
		Get
			If Me.IsColumnNull(ColumnNames.Id) Then
				Return string.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Id)
			End If
		End Get
		
		Set(ByVal Value As String)
			' In VB, comparing a string with String.Empty using = is also true when the string is
			' Nothing. Both "" and Nothing therefore store a database null, while any other text,
			' even " ", goes through conversion.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Id)
			Else
				' The base converts the text and returns a value, which is then assigned through
				' Me.Id rather than written directly. A subclass override of Id therefore also
				' runs when s_Id is set; for example, s_Id = "42" ends in Me.Id being given
				' whatever SetIntegerAsString returns for "42".
				Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' Follows the same empty-string-means-null rule as s_Id, using the GetStringAsString and
	''' SetStringAsString pair for a string column.
	''' </summary>
	Public Overridable Property s_Numero As String
		Get
			If Me.IsColumnNull(ColumnNames.Numero) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Numero)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Numero)
			Else
				' Assigned through the Numero property, so an override of Numero also runs when
				' the text form is set.
				Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_Referencia As String
		Get
			If Me.IsColumnNull(ColumnNames.Referencia) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Referencia)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Referencia)
			Else
				Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_Descripcion As String
		Get
			If Me.IsColumnNull(ColumnNames.Descripcion) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Descripcion)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Descripcion)
			Else
				Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' Decimal text form. Reading a null Valor gives "" rather than a formatted number, and writing
	''' "" sets Valor to null, not to zero.
	''' </summary>
	Public Overridable Property s_Valor As String
		Get
			If Me.IsColumnNull(ColumnNames.Valor) Then
				Return string.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Valor)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Valor)
			Else
				' Non-empty text is handed to SetDecimalAsString, and the result goes through the
				' Valor property setter.
				Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_Cantidad As String
		Get
			If Me.IsColumnNull(ColumnNames.Cantidad) Then
				Return string.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Cantidad)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Cantidad)
			Else
				Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_Descuento As String
		Get
			If Me.IsColumnNull(ColumnNames.Descuento) Then
				Return string.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Descuento)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Descuento)
			Else
				Me.Descuento = MyBase.SetDecimalAsString(ColumnNames.Descuento, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_Tarifaiva As String
		Get
			If Me.IsColumnNull(ColumnNames.Tarifaiva) Then
				Return string.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Tarifaiva)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Tarifaiva)
			Else
				Me.Tarifaiva = MyBase.SetDecimalAsString(ColumnNames.Tarifaiva, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' Integer text form of Ensamblado. Writing "" makes the column null rather than 0, so a row
	''' can hold no value at all in this column.
	''' </summary>
	Public Overridable Property s_Ensamblado As String
		Get
			If Me.IsColumnNull(ColumnNames.Ensamblado) Then
				Return string.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Ensamblado)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Ensamblado)
			Else
				Me.Ensamblado = MyBase.SetIntegerAsString(ColumnNames.Ensamblado, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_Anulado As String
		Get
			If Me.IsColumnNull(ColumnNames.Anulado) Then
				Return string.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Anulado)
			Else
				Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_Ccostos As String
		Get
			If Me.IsColumnNull(ColumnNames.Ccostos) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Ccostos)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Ccostos)
			Else
				Me.Ccostos = MyBase.SetStringAsString(ColumnNames.Ccostos, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' Last of the text properties; its name is stored in StringPropertyNames.UNIDADMEDIDA.
	''' </summary>
	Public Overridable Property s_UNIDADMEDIDA As String
		Get
			If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.UNIDADMEDIDA)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
			Else
				Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
			End If
		End Set
		
	End Property


#End Region  	

#Region "Where Clause"
    ''' <summary>
    ''' Stays Nothing until Where is first read, and becomes Nothing again after FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
	
    ''' <summary>
    ''' Builds the clause on first read and then reuses it, so reading Where.Numero in two
    ''' statements refers to the same cached condition.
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
    ''' <summary>
    ''' Stays Nothing until Aggregate is first read, and FlushData sets it back to Nothing.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
	
	''' <summary>
	''' Same lazy creation as Where, giving one AggregateClause per entity between flushes.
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

	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_traslados2_2000Insert]"
        
		CreateParameters(cmd)

		Dim p As SqlParameter
		' Looks the parameter up by name. Parameters.Id is read only for its ParameterName, "@Id",
		' and the extra object it creates is not added anywhere.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		' Must come after CreateParameters, because @Id does not exist in the collection until
		' then.
		p.Direction = ParameterDirection.Output
		
		Return cmd

	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_traslados2_2000Update]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_traslados2_2000Delete]"
		
		
		Dim p As SqlParameter
		' Added directly rather than through CreateParameters, so the delete command carries
		' exactly one parameter.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current


		Return cmd

	End Function	
	
	''' <summary>
	''' Adds one parameter per column, each a fresh instance from Parameters. SourceColumn binds
	''' each to the column of the same name, and SourceVersion binds it to the row's Current values,
	''' so a row-based update fills them from each changed row. The insert and update builders both
	''' call this; delete binds its single parameter itself.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Id is bound to its Current value as well, so the update procedure receives the row's
		' present Id.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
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

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cantidad)
		p.SourceColumn = ColumnNames.Cantidad
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descuento)
		p.SourceColumn = ColumnNames.Descuento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tarifaiva)
		p.SourceColumn = ColumnNames.Tarifaiva
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ensamblado)
		p.SourceColumn = ColumnNames.Ensamblado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ccostos)
		p.SourceColumn = ColumnNames.Ccostos
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
		p.SourceColumn = ColumnNames.UNIDADMEDIDA
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	''' <summary>
	''' Database column names, used as keys by the typed properties, the where and aggregate
	''' parameters and the SourceColumn bindings. Here each column name equals its property name.
	''' </summary>
	Public Class ColumnNames
	
		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Valor As String = "Valor"
		Public Const Cantidad As String = "Cantidad"
		Public Const Descuento As String = "Descuento"
		Public Const Tarifaiva As String = "Tarifaiva"
		Public Const Ensamblado As String = "Ensamblado"
		Public Const Anulado As String = "Anulado"
		Public Const Ccostos As String = "Ccostos"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"

		''' <summary>
		''' Translates a column name into its property name through a Hashtable filled on the first
		''' call. The lookup is case-sensitive and an unknown name returns Nothing. For example,
		''' ToPropertyName("Cantidad") gives "Cantidad" but ToPropertyName("cantidad") gives
		''' Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
				
                ht = new Hashtable
				
				ht(Id) = _traslados2_2000.PropertyNames.Id
				ht(Numero) = _traslados2_2000.PropertyNames.Numero
				ht(Referencia) = _traslados2_2000.PropertyNames.Referencia
				ht(Descripcion) = _traslados2_2000.PropertyNames.Descripcion
				ht(Valor) = _traslados2_2000.PropertyNames.Valor
				ht(Cantidad) = _traslados2_2000.PropertyNames.Cantidad
				ht(Descuento) = _traslados2_2000.PropertyNames.Descuento
				ht(Tarifaiva) = _traslados2_2000.PropertyNames.Tarifaiva
				ht(Ensamblado) = _traslados2_2000.PropertyNames.Ensamblado
				ht(Anulado) = _traslados2_2000.PropertyNames.Anulado
				ht(Ccostos) = _traslados2_2000.PropertyNames.Ccostos
				ht(UNIDADMEDIDA) = _traslados2_2000.PropertyNames.UNIDADMEDIDA

			End If
			
			Return ht(columnName)
			
		End Function
		
	
		''' <summary>
		''' Shared by every instance, and stays Nothing until the first ToPropertyName call builds
		''' it.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	
	''' <summary>
	''' Names of the typed accessor properties, also used as keys for the reverse lookup in
	''' ToColumnName.
	''' </summary>
	Public Class PropertyNames
	
		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Valor As String = "Valor"
		Public Const Cantidad As String = "Cantidad"
		Public Const Descuento As String = "Descuento"
		Public Const Tarifaiva As String = "Tarifaiva"
		Public Const Ensamblado As String = "Ensamblado"
		Public Const Anulado As String = "Anulado"
		Public Const Ccostos As String = "Ccostos"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"

		''' <summary>
		''' Reverse of ToPropertyName, with its own lazily built table, the same case-sensitivity
		''' and the same Nothing for unknown names. The two name sets are identical here, so each of
		''' the twelve known names maps to itself.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
            If ht Is Nothing Then
			
				ht = new Hashtable

				ht(Id) = _traslados2_2000.ColumnNames.Id
				ht(Numero) = _traslados2_2000.ColumnNames.Numero
				ht(Referencia) = _traslados2_2000.ColumnNames.Referencia
				ht(Descripcion) = _traslados2_2000.ColumnNames.Descripcion
				ht(Valor) = _traslados2_2000.ColumnNames.Valor
				ht(Cantidad) = _traslados2_2000.ColumnNames.Cantidad
				ht(Descuento) = _traslados2_2000.ColumnNames.Descuento
				ht(Tarifaiva) = _traslados2_2000.ColumnNames.Tarifaiva
				ht(Ensamblado) = _traslados2_2000.ColumnNames.Ensamblado
				ht(Anulado) = _traslados2_2000.ColumnNames.Anulado
				ht(Ccostos) = _traslados2_2000.ColumnNames.Ccostos
				ht(UNIDADMEDIDA) = _traslados2_2000.ColumnNames.UNIDADMEDIDA

			End If
			
			Return ht(propertyName)
			
		End Function
		
	
		''' <summary>
		''' Kept separate from the table in ColumnNames, so building one table never builds the
		''' other.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
			
	End Class
	
	''' <summary>
	''' Names of the s_ text properties, each the PropertyNames value with an s_ prefix; no lookup
	''' table maps these names.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const Id As String = "s_Id"
		Public Const Numero As String = "s_Numero"
		Public Const Referencia As String = "s_Referencia"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Valor As String = "s_Valor"
		Public Const Cantidad As String = "s_Cantidad"
		Public Const Descuento As String = "s_Descuento"
		Public Const Tarifaiva As String = "s_Tarifaiva"
		Public Const Ensamblado As String = "s_Ensamblado"
		Public Const Anulado As String = "s_Anulado"
		Public Const Ccostos As String = "s_Ccostos"
		Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"

	End Class
	

End Class
