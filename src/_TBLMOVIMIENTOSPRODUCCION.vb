Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Columns that the kardex queries of TBLMOVIMIENTOS name for this table, typed as in TBLMOVIMIENTOS (LOTE and ROLLO as in ordenesprodt2_2000); key of TBLMOVIMIENTOS plus LOTE and ROLLO.
''' </summary>
Public MustInherit Class _TBLMOVIMIENTOSPRODUCCION
    Inherits SqlClientEntity

	''' <summary>
	''' Points both the query source and the mapping name at the TBLMOVIMIENTOSPRODUCCION table, so
	''' the queries built through Where and Aggregate and the row mapping all use the same table
	''' name.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "TBLMOVIMIENTOSPRODUCCION"
		Me.MappingName = "TBLMOVIMIENTOSPRODUCCION"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions on the owning entity's Query. Each column appears twice. The
    ''' TearOff version adds a fresh WhereParameter on every read, while the same-named property in
    ''' this class caches the first one it gets, so repeated reads edit a single condition. Example:
    ''' reading Where.MES twice yields one condition on MES, while reading Where.TearOff.MES twice
    ''' yields two.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Holds only a link back to its WhereClause. It reaches the entity's Query through that
        ''' clause's private _entity field, which a nested class is allowed to read.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


			''' <summary>
			''' Every property in this class follows the same three steps. It pairs the column name
			''' with a new typed SqlParameter from Parameters, registers the pair with the Query,
			''' and returns it so the caller can set its value and operator. Registration happens on
			''' read, so merely touching the property adds a condition.
			''' </summary>
			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA)
					' The parameter is already in the Query before the caller sets anything on it.
					' A condition that is read but never given a value still takes part in the
					' query.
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

			Public ReadOnly Property CCOSTOS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property REFERENCIA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property LOTE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.LOTE, Parameters.LOTE)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ROLLO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ROLLO, Parameters.ROLLO)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SALDOINICIAL() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SALDOINICIAL, Parameters.SALDOINICIAL)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VENTAS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VENTAS, Parameters.VENTAS)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COMPRAS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.COMPRAS, Parameters.COMPRAS)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ENTRADASESPECIALES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ENTRADASESPECIALES, Parameters.ENTRADASESPECIALES)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SALIDASESPECIALES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SALIDASESPECIALES, Parameters.SALIDASESPECIALES)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Set once in the constructor and dereferenced by every property, so a
			''' TearOffWhereParameter built with Nothing fails on its first property read.
			''' </summary>
			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' Lazy cache: the first read goes through TearOff and so registers one condition, and
		''' later reads return the stored object without adding another. The other ten properties of
		''' this class follow the same pattern.
		''' </summary>
		Public ReadOnly Property BODEGA() As WhereParameter 
			Get
				If _BODEGA_W Is Nothing Then
					' This is the only point where the cached path registers a where parameter; it
					' runs at most once per column until WhereClauseReset.
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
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

		Public ReadOnly Property CCOSTOS() As WhereParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
			End Get
		End Property

		Public ReadOnly Property REFERENCIA() As WhereParameter 
			Get
				If _REFERENCIA_W Is Nothing Then
					_REFERENCIA_W = TearOff.REFERENCIA
				End If
				Return _REFERENCIA_W
			End Get
		End Property

		Public ReadOnly Property LOTE() As WhereParameter 
			Get
				If _LOTE_W Is Nothing Then
					_LOTE_W = TearOff.LOTE
				End If
				Return _LOTE_W
			End Get
		End Property

		Public ReadOnly Property ROLLO() As WhereParameter 
			Get
				If _ROLLO_W Is Nothing Then
					_ROLLO_W = TearOff.ROLLO
				End If
				Return _ROLLO_W
			End Get
		End Property

		Public ReadOnly Property SALDOINICIAL() As WhereParameter 
			Get
				If _SALDOINICIAL_W Is Nothing Then
					_SALDOINICIAL_W = TearOff.SALDOINICIAL
				End If
				Return _SALDOINICIAL_W
			End Get
		End Property

		Public ReadOnly Property VENTAS() As WhereParameter 
			Get
				If _VENTAS_W Is Nothing Then
					_VENTAS_W = TearOff.VENTAS
				End If
				Return _VENTAS_W
			End Get
		End Property

		Public ReadOnly Property COMPRAS() As WhereParameter 
			Get
				If _COMPRAS_W Is Nothing Then
					_COMPRAS_W = TearOff.COMPRAS
				End If
				Return _COMPRAS_W
			End Get
		End Property

		Public ReadOnly Property ENTRADASESPECIALES() As WhereParameter 
			Get
				If _ENTRADASESPECIALES_W Is Nothing Then
					_ENTRADASESPECIALES_W = TearOff.ENTRADASESPECIALES
				End If
				Return _ENTRADASESPECIALES_W
			End Get
		End Property

		Public ReadOnly Property SALIDASESPECIALES() As WhereParameter 
			Get
				If _SALIDASESPECIALES_W Is Nothing Then
					_SALIDASESPECIALES_W = TearOff.SALIDASESPECIALES
				End If
				Return _SALIDASESPECIALES_W
			End Get
		End Property

		''' <summary>
		''' One cached parameter per column. Nothing means no condition has been taken through the
		''' cached path for that column since construction or the last WhereClauseReset.
		''' </summary>
		Private _BODEGA_W As WhereParameter = Nothing
		Private _MES_W As WhereParameter = Nothing
		Private _CCOSTOS_W As WhereParameter = Nothing
		Private _REFERENCIA_W As WhereParameter = Nothing
		Private _LOTE_W As WhereParameter = Nothing
		Private _ROLLO_W As WhereParameter = Nothing
		Private _SALDOINICIAL_W As WhereParameter = Nothing
		Private _VENTAS_W As WhereParameter = Nothing
		Private _COMPRAS_W As WhereParameter = Nothing
		Private _ENTRADASESPECIALES_W As WhereParameter = Nothing
		Private _SALIDASESPECIALES_W As WhereParameter = Nothing

		''' <summary>
		''' Clears the cached conditions and flushes every where parameter from the Query, including
		''' ones added through TearOff that were never cached. Both steps go together. Clearing only
		''' the fields would leave old conditions in the Query, and flushing only the Query would
		''' leave the fields handing back parameters it no longer holds.
		''' </summary>
		Public Sub WhereClauseReset()

			_BODEGA_W = Nothing
			_MES_W = Nothing
			_CCOSTOS_W = Nothing
			_REFERENCIA_W = Nothing
			_LOTE_W = Nothing
			_ROLLO_W = Nothing
			_SALDOINICIAL_W = Nothing
			_VENTAS_W = Nothing
			_COMPRAS_W = Nothing
			_ENTRADASESPECIALES_W = Nothing
			_SALIDASESPECIALES_W = Nothing
				' Runs after the fields are cleared. A read of a property after this call
				' registers a new parameter instead of returning a stale one.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives the conditions. TearOffWhereParameter reads this field
		''' directly through its _clause link.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created on first read and reused for the life of this WhereClause. The object keeps no
		''' state besides the clause, so sharing it does not cause conditions to be shared.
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
    ''' Mirrors WhereClause for aggregate parameters. Each column property caches the
    ''' AggregateParameter obtained from TearOff, and TearOff registers a new one with the Query
    ''' through AddAggregateParameter on every read.
    ''' </summary>
    Public class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' One TearOffAggregateParameter per AggregateClause, built lazily and reused like the
		''' where-clause TearOff.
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
		''' The first read registers one aggregate on the column through TearOff, and later reads
		''' reuse it. Settings made on it therefore stay on one aggregate instead of creating
		''' several. The ten properties below work the same way.
		''' </summary>
		Public ReadOnly Property BODEGA() As AggregateParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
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

		Public ReadOnly Property CCOSTOS() As AggregateParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
			End Get
		End Property

		Public ReadOnly Property REFERENCIA() As AggregateParameter 
			Get
				If _REFERENCIA_W Is Nothing Then
					_REFERENCIA_W = TearOff.REFERENCIA
				End If
				Return _REFERENCIA_W
			End Get
		End Property

		Public ReadOnly Property LOTE() As AggregateParameter 
			Get
				If _LOTE_W Is Nothing Then
					_LOTE_W = TearOff.LOTE
				End If
				Return _LOTE_W
			End Get
		End Property

		Public ReadOnly Property ROLLO() As AggregateParameter 
			Get
				If _ROLLO_W Is Nothing Then
					_ROLLO_W = TearOff.ROLLO
				End If
				Return _ROLLO_W
			End Get
		End Property

		Public ReadOnly Property SALDOINICIAL() As AggregateParameter 
			Get
				If _SALDOINICIAL_W Is Nothing Then
					_SALDOINICIAL_W = TearOff.SALDOINICIAL
				End If
				Return _SALDOINICIAL_W
			End Get
		End Property

		Public ReadOnly Property VENTAS() As AggregateParameter 
			Get
				If _VENTAS_W Is Nothing Then
					_VENTAS_W = TearOff.VENTAS
				End If
				Return _VENTAS_W
			End Get
		End Property

		Public ReadOnly Property COMPRAS() As AggregateParameter 
			Get
				If _COMPRAS_W Is Nothing Then
					_COMPRAS_W = TearOff.COMPRAS
				End If
				Return _COMPRAS_W
			End Get
		End Property

		Public ReadOnly Property ENTRADASESPECIALES() As AggregateParameter 
			Get
				If _ENTRADASESPECIALES_W Is Nothing Then
					_ENTRADASESPECIALES_W = TearOff.ENTRADASESPECIALES
				End If
				Return _ENTRADASESPECIALES_W
			End Get
		End Property

		Public ReadOnly Property SALIDASESPECIALES() As AggregateParameter 
			Get
				If _SALIDASESPECIALES_W Is Nothing Then
					_SALIDASESPECIALES_W = TearOff.SALIDASESPECIALES
				End If
				Return _SALIDASESPECIALES_W
			End Get
		End Property

		''' <summary>
		''' Nothing until the matching property is first read, and set back to Nothing by
		''' AggregateClauseReset.
		''' </summary>
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _MES_W As AggregateParameter = Nothing
		Private _CCOSTOS_W As AggregateParameter = Nothing
		Private _REFERENCIA_W As AggregateParameter = Nothing
		Private _LOTE_W As AggregateParameter = Nothing
		Private _ROLLO_W As AggregateParameter = Nothing
		Private _SALDOINICIAL_W As AggregateParameter = Nothing
		Private _VENTAS_W As AggregateParameter = Nothing
		Private _COMPRAS_W As AggregateParameter = Nothing
		Private _ENTRADASESPECIALES_W As AggregateParameter = Nothing
		Private _SALIDASESPECIALES_W As AggregateParameter = Nothing

		''' <summary>
		''' Drops the cached aggregate parameters and flushes all aggregate parameters from the
		''' Query, so the next property read starts a new set. Where conditions are not touched
		''' here; WhereClauseReset handles those.
		''' </summary>
		Public Sub AggregateClauseReset()

		_BODEGA_W = Nothing
		_MES_W = Nothing
		_CCOSTOS_W = Nothing
		_REFERENCIA_W = Nothing
		_LOTE_W = Nothing
		_ROLLO_W = Nothing
		_SALDOINICIAL_W = Nothing
		_VENTAS_W = Nothing
		_COMPRAS_W = Nothing
		_ENTRADASESPECIALES_W = Nothing
		_SALIDASESPECIALES_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Set once in the constructor. TearOffAggregateParameter reaches the Query through this
		''' field.
		''' </summary>
		Private _entity As BusinessEntity

#Region "TearOff's"
		''' <summary>
		''' Each read creates and registers a new AggregateParameter. Two reads of the same column
		''' therefore give two aggregates on that column, unlike the cached properties of
		''' AggregateClause.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			''' <summary>
			''' The local is named where but holds an aggregate parameter. It is built from the same
			''' ColumnNames and Parameters pair that the where clause uses for this column.
			''' </summary>
			Public ReadOnly Property BODEGA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, Parameters.BODEGA)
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

			Public ReadOnly Property CCOSTOS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property REFERENCIA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property LOTE() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.LOTE, Parameters.LOTE)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ROLLO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ROLLO, Parameters.ROLLO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SALDOINICIAL() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SALDOINICIAL, Parameters.SALDOINICIAL)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VENTAS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VENTAS, Parameters.VENTAS)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COMPRAS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COMPRAS, Parameters.COMPRAS)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ENTRADASESPECIALES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ENTRADASESPECIALES, Parameters.ENTRADASESPECIALES)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SALIDASESPECIALES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SALIDASESPECIALES, Parameters.SALIDASESPECIALES)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Set once in the constructor, and every property reads through it.
			''' </summary>
			Private _clause as AggregateClause
		End Class
#End Region	

    End Class
#End Region	

	''' <summary>
	''' Defers entirely to the base class; no column values are preset here.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub

    ''' <summary>
    ''' Discards the Where and Aggregate clause objects before the base flush. The next read of
    ''' Where or Aggregate then builds new clauses with empty caches, rather than returning
    ''' parameters cached against the previous query.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
	

	''' <summary>
	''' Each property returns a new SqlParameter on every read, never a shared instance. ADO.NET
	''' lets a SqlParameter belong to only one parameter collection, so one instance reused across
	''' commands or conditions would fail on the second add. Each name is '@' followed by the column
	''' name, matching the stored-procedure arguments.
	''' </summary>
	Protected class Parameters
		
		''' <summary>
		''' The VarChar sizes cap the text sent: BODEGA 3, MES 6, CCOSTOS, REFERENCIA and LOTE 20,
		''' and ROLLO 4000 characters. Example: an input BODEGA of five characters goes out as its
		''' first three.
		''' </summary>
		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				Return New SqlParameter("@BODEGA", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property MES As SqlParameter
			Get
				Return New SqlParameter("@MES", SqlDbType.VarChar, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property CCOSTOS As SqlParameter
			Get
				Return New SqlParameter("@CCOSTOS", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property REFERENCIA As SqlParameter
			Get
				Return New SqlParameter("@REFERENCIA", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property LOTE As SqlParameter
			Get
				Return New SqlParameter("@LOTE", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property ROLLO As SqlParameter
			Get
				Return New SqlParameter("@ROLLO", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		''' <summary>
		''' The five amount parameters are Decimal with size 0. Precision and scale are not set in
		''' this class.
		''' </summary>
		Public Shared ReadOnly Property SALDOINICIAL As SqlParameter
			Get
				Return New SqlParameter("@SALDOINICIAL", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property VENTAS As SqlParameter
			Get
				Return New SqlParameter("@VENTAS", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property COMPRAS As SqlParameter
			Get
				Return New SqlParameter("@COMPRAS", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property ENTRADASESPECIALES As SqlParameter
			Get
				Return New SqlParameter("@ENTRADASESPECIALES", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property SALIDASESPECIALES As SqlParameter
			Get
				Return New SqlParameter("@SALIDASESPECIALES", SqlDbType.Decimal, 0)
			End Get
		End Property
		

	End Class
	
	''' <summary>
	''' Runs the LoadAll stored procedure with no arguments; Nothing is passed rather than an empty
	''' dictionary. The whole procedure name, with SchemaStoredProcedure prepended, sits inside one
	''' pair of brackets. The Boolean result is whatever LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean
	
        Dim parms As ListDictionary = Nothing
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSPRODUCCIONLoadAll]", parms, CommandType.StoredProcedure)
		
	End Function	

	''' <summary>
	''' The key is the six text columns BODEGA, MES, CCOSTOS, REFERENCIA, LOTE and ROLLO; the five
	''' amounts are not part of it. Each argument is keyed in the dictionary by a fresh typed
	''' SqlParameter, so its name, type and size come from Parameters. Example: a REFERENCIA
	''' argument of 25 characters is sent cut to 20.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal BODEGA As String, ByVal MES As String, ByVal CCOSTOS As String, ByVal REFERENCIA As String, ByVal LOTE As String, ByVal ROLLO As String) As Boolean
	
        ' A ListDictionary keeps the order in which the six arguments are added, which matches the
        ' column order used by the delete command.
        Dim parms As ListDictionary = New ListDictionary()
		parms.Add(Parameters.BODEGA, BODEGA)
		parms.Add(Parameters.MES, MES)
		parms.Add(Parameters.CCOSTOS, CCOSTOS)
		parms.Add(Parameters.REFERENCIA, REFERENCIA)
		parms.Add(Parameters.LOTE, LOTE)
		parms.Add(Parameters.ROLLO, ROLLO)
		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSPRODUCCIONLoadByPrimaryKey]", parms, CommandType.StoredProcedure)
		
	End Function	

#Region "Properties" 
	''' <summary>
	''' The typed accessors read and write the entity's current row through the base GetString and
	''' SetString. Each is Overridable, and the matching s_ setter assigns through it. An override
	''' of a setter here therefore also runs when the s_ property is set to non-empty text.
	''' </summary>
	Public Overridable Property BODEGA As String
		
		Get
			Return MyBase.GetString(ColumnNames.BODEGA)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.BODEGA, value)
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

	Public Overridable Property CCOSTOS As String
		
		Get
			Return MyBase.GetString(ColumnNames.CCOSTOS)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.CCOSTOS, value)
		End Set
		
	End Property

	Public Overridable Property REFERENCIA As String
		
		Get
			Return MyBase.GetString(ColumnNames.REFERENCIA)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.REFERENCIA, value)
		End Set
		
	End Property

	Public Overridable Property LOTE As String
		
		Get
			Return MyBase.GetString(ColumnNames.LOTE)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.LOTE, value)
		End Set
		
	End Property

	Public Overridable Property ROLLO As String
		
		Get
			Return MyBase.GetString(ColumnNames.ROLLO)
		End Get
		
		Set(ByVal value As String)
			MyBase.SetString(ColumnNames.ROLLO, value)
		End Set
		
	End Property

	''' <summary>
	''' This getter does no null check of its own. To tell a null amount from a value, use
	''' IsColumnNull or s_SALDOINICIAL, which returns an empty string for null. The other four
	''' amount properties behave the same way.
	''' </summary>
	Public Overridable Property SALDOINICIAL As Decimal
		
		Get
			Return MyBase.GetDecimal(ColumnNames.SALDOINICIAL)
		End Get
		
		Set(ByVal value As Decimal)
			MyBase.SetDecimal(ColumnNames.SALDOINICIAL, value)
		End Set
		
	End Property

	Public Overridable Property VENTAS As Decimal
		
		Get
			Return MyBase.GetDecimal(ColumnNames.VENTAS)
		End Get
		
		Set(ByVal value As Decimal)
			MyBase.SetDecimal(ColumnNames.VENTAS, value)
		End Set
		
	End Property

	Public Overridable Property COMPRAS As Decimal
		
		Get
			Return MyBase.GetDecimal(ColumnNames.COMPRAS)
		End Get
		
		Set(ByVal value As Decimal)
			MyBase.SetDecimal(ColumnNames.COMPRAS, value)
		End Set
		
	End Property

	Public Overridable Property ENTRADASESPECIALES As Decimal
		
		Get
			Return MyBase.GetDecimal(ColumnNames.ENTRADASESPECIALES)
		End Get
		
		Set(ByVal value As Decimal)
			MyBase.SetDecimal(ColumnNames.ENTRADASESPECIALES, value)
		End Set
		
	End Property

	Public Overridable Property SALIDASESPECIALES As Decimal
		
		Get
			Return MyBase.GetDecimal(ColumnNames.SALIDASESPECIALES)
		End Get
		
		Set(ByVal value As Decimal)
			MyBase.SetDecimal(ColumnNames.SALIDASESPECIALES, value)
		End Set
		
	End Property

#End Region	

#Region "String Properties" 

	''' <summary>
	''' String view of the column. A null column reads as an empty string, and assigning an empty
	''' string stores null. An empty value therefore cannot be stored through this property; it
	''' always becomes null. Other text passes through SetStringAsString and then through the typed
	''' setter.
	''' </summary>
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
				' The converted value is assigned through Me.BODEGA instead of being written
				' directly, so any override of the typed property sees the write. The other s_
				' setters do the same.
				Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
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

	Public Overridable Property s_CCOSTOS As String
		Get
			If Me.IsColumnNull(ColumnNames.CCOSTOS) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CCOSTOS)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CCOSTOS)
			Else
				Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_REFERENCIA As String
		Get
			If Me.IsColumnNull(ColumnNames.REFERENCIA) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.REFERENCIA)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.REFERENCIA)
			Else
				Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_LOTE As String
		Get
			If Me.IsColumnNull(ColumnNames.LOTE) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.LOTE)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.LOTE)
			Else
				Me.LOTE = MyBase.SetStringAsString(ColumnNames.LOTE, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' ROLLO takes the same empty-to-null rule as the other text columns, although its parameter
	''' allows up to 4000 characters.
	''' </summary>
	Public Overridable Property s_ROLLO As String
		Get
			If Me.IsColumnNull(ColumnNames.ROLLO) Then
				Return string.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.ROLLO)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.ROLLO)
			Else
				Me.ROLLO = MyBase.SetStringAsString(ColumnNames.ROLLO, Value)
			End If
		End Set
		
	End Property

	''' <summary>
	''' Decimal amount shown as text. Null reads as empty, empty writes null, and any other text is
	''' turned into a Decimal by SetDecimalAsString before it reaches the typed setter. Example:
	''' assigning an empty string clears SALDOINICIAL to null, not to 0.
	''' </summary>
	Public Overridable Property s_SALDOINICIAL As String
		Get
			If Me.IsColumnNull(ColumnNames.SALDOINICIAL) Then
				Return string.Empty
			Else
				' The text form of a non-null amount comes from GetDecimalAsString, not from the
				' typed getter, so an override of SALDOINICIAL's getter does not change what this
				' returns.
				Return MyBase.GetDecimalAsString(ColumnNames.SALDOINICIAL)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.SALDOINICIAL)
			Else
				Me.SALDOINICIAL = MyBase.SetDecimalAsString(ColumnNames.SALDOINICIAL, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_VENTAS As String
		Get
			If Me.IsColumnNull(ColumnNames.VENTAS) Then
				Return string.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.VENTAS)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.VENTAS)
			Else
				Me.VENTAS = MyBase.SetDecimalAsString(ColumnNames.VENTAS, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_COMPRAS As String
		Get
			If Me.IsColumnNull(ColumnNames.COMPRAS) Then
				Return string.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.COMPRAS)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.COMPRAS)
			Else
				Me.COMPRAS = MyBase.SetDecimalAsString(ColumnNames.COMPRAS, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_ENTRADASESPECIALES As String
		Get
			If Me.IsColumnNull(ColumnNames.ENTRADASESPECIALES) Then
				Return string.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.ENTRADASESPECIALES)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.ENTRADASESPECIALES)
			Else
				Me.ENTRADASESPECIALES = MyBase.SetDecimalAsString(ColumnNames.ENTRADASESPECIALES, Value)
			End If
		End Set
		
	End Property

	Public Overridable Property s_SALIDASESPECIALES As String
		Get
			If Me.IsColumnNull(ColumnNames.SALIDASESPECIALES) Then
				Return string.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.SALIDASESPECIALES)
			End If
		End Get
		
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.SALIDASESPECIALES)
			Else
				Me.SALIDASESPECIALES = MyBase.SetDecimalAsString(ColumnNames.SALIDASESPECIALES, Value)
			End If
		End Set
		
	End Property


#End Region  	

#Region "Where Clause"
    ''' <summary>
    ''' Nothing until Where is first read, and set back to Nothing by FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
	
    ''' <summary>
    ''' Lazily builds one WhereClause tied to this entity and returns that same clause on every read
    ''' until FlushData clears it. Conditions set through separate reads of Where therefore build up
    ''' on one query.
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
    ''' Nothing until Aggregate is first read, and set back to Nothing by FlushData.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
	
	''' <summary>
	''' Same lazy pattern as Where: one AggregateClause per entity until FlushData, so aggregates
	''' chosen across separate reads add up on one query.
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
	''' Insert and update both bind all eleven columns, by name, to the Current version of each row,
	''' so the stored procedures receive each row as it stands after edits. Only the procedure name
	''' differs between the two.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSPRODUCCIONInsert]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	''' <summary>
	''' A fresh command and fresh parameters are made on each call, so the command returned never
	''' shares parameters with the insert or delete command.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSPRODUCCIONUpdate]"
        
		CreateParameters(cmd)
		
		Return cmd

	End Function
	
	''' <summary>
	''' Binds only the six key columns, the same ones LoadByPrimaryKey sends, each to the Current
	''' row version. The amount columns are not sent to the delete procedure.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSPRODUCCIONDelete]"
		
		
		' Each Add returns the parameter it was given, so p can be set up right after adding. The
		' six blocks differ only in the column.
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MES)
		p.SourceColumn = ColumnNames.MES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.REFERENCIA)
		p.SourceColumn = ColumnNames.REFERENCIA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.LOTE)
		p.SourceColumn = ColumnNames.LOTE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ROLLO)
		p.SourceColumn = ColumnNames.ROLLO
		p.SourceVersion = DataRowVersion.Current


		Return cmd

	End Function	
	
	''' <summary>
	''' Adds one parameter per column in a fixed order, each a fresh Parameters instance whose
	''' SourceColumn is the column name. SourceColumn is what lets a DataAdapter copy each row's
	''' value into the parameter when the command runs. A new table column needs an entry here, in
	''' Parameters, in ColumnNames and in PropertyNames.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MES)
		p.SourceColumn = ColumnNames.MES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.REFERENCIA)
		p.SourceColumn = ColumnNames.REFERENCIA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.LOTE)
		p.SourceColumn = ColumnNames.LOTE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ROLLO)
		p.SourceColumn = ColumnNames.ROLLO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SALDOINICIAL)
		p.SourceColumn = ColumnNames.SALDOINICIAL
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VENTAS)
		p.SourceColumn = ColumnNames.VENTAS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.COMPRAS)
		p.SourceColumn = ColumnNames.COMPRAS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ENTRADASESPECIALES)
		p.SourceColumn = ColumnNames.ENTRADASESPECIALES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SALIDASESPECIALES)
		p.SourceColumn = ColumnNames.SALIDASESPECIALES
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	''' <summary>
	''' Database column names. They serve as keys for reading and writing row values and as
	''' SourceColumn on every command parameter.
	''' </summary>
	Public Class ColumnNames
	
		Public Const BODEGA As String = "BODEGA"
		Public Const MES As String = "MES"
		Public Const CCOSTOS As String = "CCOSTOS"
		Public Const REFERENCIA As String = "REFERENCIA"
		Public Const LOTE As String = "LOTE"
		Public Const ROLLO As String = "ROLLO"
		Public Const SALDOINICIAL As String = "SALDOINICIAL"
		Public Const VENTAS As String = "VENTAS"
		Public Const COMPRAS As String = "COMPRAS"
		Public Const ENTRADASESPECIALES As String = "ENTRADASESPECIALES"
		Public Const SALIDASESPECIALES As String = "SALIDASESPECIALES"

		''' <summary>
		''' Builds the shared lookup on the first call and reuses it afterwards. Each column maps to
		''' the property spelled the same way, so 'VENTAS' gives 'VENTAS'. A name not in the table
		''' returns Nothing, because a Hashtable lookup on a missing key yields Nothing. The lookup
		''' is case-sensitive, so 'ventas' also returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
				
                ht = new Hashtable
				
				ht(BODEGA) = _TBLMOVIMIENTOSPRODUCCION.PropertyNames.BODEGA
				ht(MES) = _TBLMOVIMIENTOSPRODUCCION.PropertyNames.MES
				ht(CCOSTOS) = _TBLMOVIMIENTOSPRODUCCION.PropertyNames.CCOSTOS
				ht(REFERENCIA) = _TBLMOVIMIENTOSPRODUCCION.PropertyNames.REFERENCIA
				ht(LOTE) = _TBLMOVIMIENTOSPRODUCCION.PropertyNames.LOTE
				ht(ROLLO) = _TBLMOVIMIENTOSPRODUCCION.PropertyNames.ROLLO
				ht(SALDOINICIAL) = _TBLMOVIMIENTOSPRODUCCION.PropertyNames.SALDOINICIAL
				ht(VENTAS) = _TBLMOVIMIENTOSPRODUCCION.PropertyNames.VENTAS
				ht(COMPRAS) = _TBLMOVIMIENTOSPRODUCCION.PropertyNames.COMPRAS
				ht(ENTRADASESPECIALES) = _TBLMOVIMIENTOSPRODUCCION.PropertyNames.ENTRADASESPECIALES
				ht(SALIDASESPECIALES) = _TBLMOVIMIENTOSPRODUCCION.PropertyNames.SALIDASESPECIALES

			End If
			
			' The Hashtable returns Object, which is converted to String on return; a missing key
			' comes back as Nothing, not as an empty string.
			Return ht(columnName)
			
		End Function
		
	
		''' <summary>
		''' Shared by all instances; it stays Nothing until the first ToPropertyName call fills it.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	
	''' <summary>
	''' Names of the typed properties. Each one equals its column name here, so ToColumnName undoes
	''' ToPropertyName for all eleven entries.
	''' </summary>
	Public Class PropertyNames
	
		Public Const BODEGA As String = "BODEGA"
		Public Const MES As String = "MES"
		Public Const CCOSTOS As String = "CCOSTOS"
		Public Const REFERENCIA As String = "REFERENCIA"
		Public Const LOTE As String = "LOTE"
		Public Const ROLLO As String = "ROLLO"
		Public Const SALDOINICIAL As String = "SALDOINICIAL"
		Public Const VENTAS As String = "VENTAS"
		Public Const COMPRAS As String = "COMPRAS"
		Public Const ENTRADASESPECIALES As String = "ENTRADASESPECIALES"
		Public Const SALIDASESPECIALES As String = "SALIDASESPECIALES"

		''' <summary>
		''' Same lazy build as ToPropertyName, in the opposite direction. An unknown or differently
		''' cased name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
            If ht Is Nothing Then
			
				ht = new Hashtable

				ht(BODEGA) = _TBLMOVIMIENTOSPRODUCCION.ColumnNames.BODEGA
				ht(MES) = _TBLMOVIMIENTOSPRODUCCION.ColumnNames.MES
				ht(CCOSTOS) = _TBLMOVIMIENTOSPRODUCCION.ColumnNames.CCOSTOS
				ht(REFERENCIA) = _TBLMOVIMIENTOSPRODUCCION.ColumnNames.REFERENCIA
				ht(LOTE) = _TBLMOVIMIENTOSPRODUCCION.ColumnNames.LOTE
				ht(ROLLO) = _TBLMOVIMIENTOSPRODUCCION.ColumnNames.ROLLO
				ht(SALDOINICIAL) = _TBLMOVIMIENTOSPRODUCCION.ColumnNames.SALDOINICIAL
				ht(VENTAS) = _TBLMOVIMIENTOSPRODUCCION.ColumnNames.VENTAS
				ht(COMPRAS) = _TBLMOVIMIENTOSPRODUCCION.ColumnNames.COMPRAS
				ht(ENTRADASESPECIALES) = _TBLMOVIMIENTOSPRODUCCION.ColumnNames.ENTRADASESPECIALES
				ht(SALIDASESPECIALES) = _TBLMOVIMIENTOSPRODUCCION.ColumnNames.SALIDASESPECIALES

			End If
			
			Return ht(propertyName)
			
		End Function
		
	
		''' <summary>
		''' A separate shared table from the one in ColumnNames, filled by the first ToColumnName
		''' call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
			
	End Class
	
	''' <summary>
	''' Names of the s_ string properties, each the column name with an 's_' prefix, for code that
	''' binds to them by name. No lookup function here maps them back to columns.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const BODEGA As String = "s_BODEGA"
		Public Const MES As String = "s_MES"
		Public Const CCOSTOS As String = "s_CCOSTOS"
		Public Const REFERENCIA As String = "s_REFERENCIA"
		Public Const LOTE As String = "s_LOTE"
		Public Const ROLLO As String = "s_ROLLO"
		Public Const SALDOINICIAL As String = "s_SALDOINICIAL"
		Public Const VENTAS As String = "s_VENTAS"
		Public Const COMPRAS As String = "s_COMPRAS"
		Public Const ENTRADASESPECIALES As String = "s_ENTRADASESPECIALES"
		Public Const SALIDASESPECIALES As String = "s_SALIDASESPECIALES"

	End Class
	

End Class
