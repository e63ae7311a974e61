' Maps the DetallesOrdenesCompras table to an abstract entity built on SqlClientEntity. It exposes
' eight columns as typed properties and as string properties that treat an empty string as a
' database null. Loading goes through LoadAll or LoadByPrimaryKey, while saving is driven by the
' base class, which asks GetInsertCommand, GetUpdateCommand and GetDeleteCommand for
' stored-procedure commands whose parameters are bound to row columns by name. Queries are built
' by reading properties of Where and Aggregate: each read registers a parameter with the entity's
' shared Query object, and the clause objects cache those parameters until their reset methods or
' FlushData discard them. Nested name classes keep column names, property names and SqlParameter
' shapes in one place for all of these paths.
#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Declared MustInherit, so it is used through a derived class; every typed property below passes a
''' column name from ColumnNames to the base getters and setters.
''' </summary>
Public MustInherit Class _DetallesOrdenesCompras
    Inherits SqlClientEntity

    Public Sub New()
        ' Query source and mapping name are the same table name, so dynamic queries and column
        ' mapping both target this one table.
        Me.QuerySource = "DetallesOrdenesCompras"
        Me.MappingName = "DetallesOrdenesCompras"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds the filters for a dynamic query on this entity. Each column property registers a
    ''' WhereParameter with the entity's Query the first time it is read and returns that same
    ''' object afterwards, so reading Where.Total twice adds one condition, not two.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created on first use and then reused, so all cached column properties share one tear-off
        ''' instance tied to this clause.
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

        ''' <summary>
        ''' Unlike the cached properties of WhereClause, every property read here builds a new
        ''' WhereParameter and adds it to the Query, so reading TearOff.Cantidad twice yields two
        ''' independent conditions on the same column, for example a lower and an upper bound.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
            Public ReadOnly Property Id() As WhereParameter
                Get
                    ' Each parameter pairs the column name with a freshly created SqlParameter of
                    ' the matching type and size from the Parameters class.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
                    ' Registration happens inside the getter, so merely reading this property
                    ' changes the query.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Consecutivo() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Temperatura() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Temperatura, Parameters.Temperatura)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property BaseFotoCelda() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.BaseFotoCelda, Parameters.BaseFotoCelda)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property X() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.X, Parameters.X)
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

            Public ReadOnly Property Total() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Total, Parameters.Total)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Observacion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Observacion, Parameters.Observacion)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Private _clause as WhereClause
        End Class

        ''' <summary>
        ''' The first read routes through TearOff, which registers the parameter; later reads return
        ''' the cached instance without registering it again.
        ''' </summary>
        Public ReadOnly Property Id() As WhereParameter 
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        Public ReadOnly Property Consecutivo() As WhereParameter 
            Get
                If _Consecutivo_W Is Nothing Then
                    _Consecutivo_W = TearOff.Consecutivo
                End If
                Return _Consecutivo_W
            End Get
        End Property

        Public ReadOnly Property Temperatura() As WhereParameter 
            Get
                If _Temperatura_W Is Nothing Then
                    _Temperatura_W = TearOff.Temperatura
                End If
                Return _Temperatura_W
            End Get
        End Property

        Public ReadOnly Property BaseFotoCelda() As WhereParameter 
            Get
                If _BaseFotoCelda_W Is Nothing Then
                    _BaseFotoCelda_W = TearOff.BaseFotoCelda
                End If
                Return _BaseFotoCelda_W
            End Get
        End Property

        Public ReadOnly Property X() As WhereParameter 
            Get
                If _X_W Is Nothing Then
                    _X_W = TearOff.X
                End If
                Return _X_W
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

        Public ReadOnly Property Total() As WhereParameter 
            Get
                If _Total_W Is Nothing Then
                    _Total_W = TearOff.Total
                End If
                Return _Total_W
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

        ''' <summary>
        ''' One cache slot per column; a slot stays Nothing until its property is first read and is
        ''' cleared again by WhereClauseReset.
        ''' </summary>
        Private _Id_W As WhereParameter = Nothing
        Private _Consecutivo_W As WhereParameter = Nothing
        Private _Temperatura_W As WhereParameter = Nothing
        Private _BaseFotoCelda_W As WhereParameter = Nothing
        Private _X_W As WhereParameter = Nothing
        Private _Cantidad_W As WhereParameter = Nothing
        Private _Total_W As WhereParameter = Nothing
        Private _Observacion_W As WhereParameter = Nothing

        ''' <summary>
        ''' Both halves are needed: clearing only the slots would leave the old conditions in the
        ''' Query, while flushing only the Query would let the cached properties hand back
        ''' parameters that are no longer registered and never add them again, because registration
        ''' happens only when a slot is Nothing.
        ''' </summary>
        Public Sub WhereClauseReset()

        _Id_W = Nothing
        _Consecutivo_W = Nothing
        _Temperatura_W = Nothing
        _BaseFotoCelda_W = Nothing
        _X_W = Nothing
        _Cantidad_W = Nothing
        _Total_W = Nothing
        _Observacion_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
    
        ''' <summary>
        ''' The entity whose Query receives every registered parameter; the nested tear-off reaches
        ''' it through its clause.
        ''' </summary>
        Private _entity As BusinessEntity
    End Class	
#End Region

    Public Function LoadAll() As Boolean
        ' The procedure name is wrapped in brackets, with the SchemaStoredProcedure prefix placed
        ' inside them ahead of the fixed name; the Boolean comes straight from the base
        ' LoadFromSql.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesOrdenesComprasLoadAll]")
    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean
        ' The dictionary is keyed by a new @Id SqlParameter from the Parameters class and holds
        ' the requested key as its value, the only argument this procedure receives.
        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_DetallesOrdenesCompras.Parameters.Id, Id)
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesOrdenesComprasLoadByPrimaryKey]", parameters)
    End Function

    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub
    
    
    Public Overrides Sub FlushData()
        ' The cached Where and Aggregate clauses are dropped before the base flush, so the next
        ' read of either property builds a fresh clause with empty caches instead of one holding
        ' parameters from the discarded state.
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing        
        MyBase.FlushData()
    End Sub
    

    ''' <summary>
    ''' Insert sends all eight columns, including Id, each taken from the row's current version.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesOrdenesComprasInsert]" 
    
    	CreateParameters(cmd)
        
        Dim p As SqlParameter
	    ' @Id is looked up by name after CreateParameters has added it and is switched to Output,
	    ' so a value the procedure assigns to @Id can flow back into the row's Id column through
	    ' the parameter's SourceColumn rather than the row's value being sent in.
	    p = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output

	    Return cmd   

    End Function

    Protected Overrides Function GetUpdateCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesOrdenesComprasUpdate]" 
    
    	CreateParameters(cmd) 

	    Return cmd   
  
    End Function

	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesOrdenesComprasDelete]" 

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current

	    Return cmd
	
	End Function	
	
	''' <summary>
	''' Parameters are added in column order, but stored-procedure parameters are matched by their @
	''' names. Every Parameters property returns a new SqlParameter, which matters because one
	''' SqlParameter instance cannot belong to two command parameter collections.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.Id)
        ' SourceColumn ties each parameter to a DataTable column by name, and
        ' SourceVersion.Current sends the edited value; renaming a column means changing both
        ' ColumnNames and the matching Parameters entry.
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Consecutivo)
        p.SourceColumn = ColumnNames.Consecutivo
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Temperatura)
        p.SourceColumn = ColumnNames.Temperatura
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.BaseFotoCelda)
        p.SourceColumn = ColumnNames.BaseFotoCelda
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.X)
        p.SourceColumn = ColumnNames.X
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cantidad)
        p.SourceColumn = ColumnNames.Cantidad
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Total)
        p.SourceColumn = ColumnNames.Total
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Observacion)
        p.SourceColumn = ColumnNames.Observacion
        p.SourceVersion = DataRowVersion.Current


	End Sub
	
	''' <summary>
	''' Typed accessors delegate to the base class by column name; the Integer, Decimal and String
	''' types here must agree with the SqlDbType chosen for the same column in Parameters.
	''' </summary>
	Public Overridable Property Id As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Id)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.Id, Value)
		End Set
	End Property

	Public Overridable Property Consecutivo As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Consecutivo)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.Consecutivo, Value)
		End Set
	End Property

	Public Overridable Property Temperatura As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Temperatura)
		End Get
		Set
			MyBase.SetDecimal(ColumnNames.Temperatura, Value)
		End Set
	End Property

	''' <summary>
	''' BaseFotoCelda and Observacion are strings paired with VarChar parameters of size 4000 in
	''' Parameters.
	''' </summary>
	Public Overridable Property BaseFotoCelda As String
		Get
			Return MyBase.GetString(ColumnNames.BaseFotoCelda)
		End Get
		Set
			MyBase.SetString(ColumnNames.BaseFotoCelda, Value)
		End Set
	End Property

	Public Overridable Property X As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.X)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.X, Value)
		End Set
	End Property

	Public Overridable Property Cantidad As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Cantidad)
		End Get
		Set
			MyBase.SetDecimal(ColumnNames.Cantidad, Value)
		End Set
	End Property

	Public Overridable Property Total As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Total)
		End Get
		Set
			MyBase.SetDecimal(ColumnNames.Total, Value)
		End Set
	End Property

	Public Overridable Property Observacion As String
		Get
			Return MyBase.GetString(ColumnNames.Observacion)
		End Get
		Set
			MyBase.SetString(ColumnNames.Observacion, Value)
		End Set
	End Property


	''' <summary>
	''' String form of Id: a null column reads as an empty string, and assigning an empty string
	''' stores a database null instead of a number.
	''' </summary>
	Public Overridable Property s_Id As String
		Get
			If Me.IsColumnNull(ColumnNames.Id) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Id)
			End If
		End Get
		Set
			' In Visual Basic the = comparison treats a Nothing string as equal to String.Empty,
			' so assigning Nothing also nulls the column rather than reaching the conversion
			' branch.
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Id)
			Else
				' Non-empty text goes through the base SetIntegerAsString, and whatever that call
				' returns is written through the typed Id property, so both paths end in
				' SetInteger.
				Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Consecutivo As String
		Get
			If Me.IsColumnNull(ColumnNames.Consecutivo) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Consecutivo)
			Else
				Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same pattern for decimal columns: s_Temperatura, s_Cantidad and s_Total read back as an
	''' empty string when null and go through the base decimal string conversion otherwise.
	''' </summary>
	Public Overridable Property s_Temperatura As String
		Get
			If Me.IsColumnNull(ColumnNames.Temperatura) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Temperatura)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Temperatura)
			Else
				Me.Temperatura = MyBase.SetDecimalAsString(ColumnNames.Temperatura, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' For the string columns, an empty string can never be stored as such: assigning an empty
	''' string to s_BaseFotoCelda writes a database null, while any other text reaches the typed
	''' BaseFotoCelda setter.
	''' </summary>
	Public Overridable Property s_BaseFotoCelda As String
		Get
			If Me.IsColumnNull(ColumnNames.BaseFotoCelda) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.BaseFotoCelda)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.BaseFotoCelda)
			Else
				Me.BaseFotoCelda = MyBase.SetStringAsString(ColumnNames.BaseFotoCelda, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_X As String
		Get
			If Me.IsColumnNull(ColumnNames.X) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.X)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.X)
			Else
				Me.X = MyBase.SetIntegerAsString(ColumnNames.X, Value)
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
		Set
			' Example: setting s_Cantidad to an empty string calls SetColumnNull, after which the
			' getter's IsColumnNull check makes s_Cantidad return String.Empty.
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Cantidad)
			Else
				Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Total As String
		Get
			If Me.IsColumnNull(ColumnNames.Total) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Total)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Total)
			Else
				Me.Total = MyBase.SetDecimalAsString(ColumnNames.Total, Value)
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
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Observacion)
			Else
				Me.Observacion = MyBase.SetStringAsString(ColumnNames.Observacion, Value)
			End If
		End Set
	End Property


	''' <summary>
	''' Built lazily and bound to this entity; FlushData sets this field back to Nothing so the next
	''' read of Where starts a new clause.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
	Public ReadOnly Property Where() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If
	
			Return _whereClause
		End Get
	End Property

	Private _aggregateClause As AggregateClause = Nothing
	''' <summary>
	''' Same lazy pattern as Where, feeding aggregate parameters into the same Query object.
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
	''' Mirrors WhereClause for aggregate expressions: cached column properties register an
	''' AggregateParameter once, the tear-off registers a new one on every read, and
	''' AggregateClauseReset clears both the cache and the Query's aggregate list.
	''' </summary>
	Public Class AggregateClause
	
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
		''' Each read creates and registers another AggregateParameter, so two reads of
		''' TearOff.Total add two aggregates over the Total column.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		
			Public ReadOnly Property Id() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
					' As in the where tear-off, registration happens in the getter; the local is
					' named where but holds an aggregate parameter.
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consecutivo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Temperatura() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Temperatura, Parameters.Temperatura)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BaseFotoCelda() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BaseFotoCelda, Parameters.BaseFotoCelda)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property X() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.X, Parameters.X)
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

			Public ReadOnly Property Total() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Total, Parameters.Total)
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


			Private _clause as AggregateClause
		End Class
		
	
		''' <summary>
		''' Cached counterpart of TearOff.Id: registers one aggregate on its first read and returns
		''' it on later reads until AggregateClauseReset runs.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Consecutivo() As AggregateParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property

		Public ReadOnly Property Temperatura() As AggregateParameter 
			Get
				If _Temperatura_W Is Nothing Then
					_Temperatura_W = TearOff.Temperatura
				End If
				Return _Temperatura_W
			End Get
		End Property

		Public ReadOnly Property BaseFotoCelda() As AggregateParameter 
			Get
				If _BaseFotoCelda_W Is Nothing Then
					_BaseFotoCelda_W = TearOff.BaseFotoCelda
				End If
				Return _BaseFotoCelda_W
			End Get
		End Property

		Public ReadOnly Property X() As AggregateParameter 
			Get
				If _X_W Is Nothing Then
					_X_W = TearOff.X
				End If
				Return _X_W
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

		Public ReadOnly Property Total() As AggregateParameter 
			Get
				If _Total_W Is Nothing Then
					_Total_W = TearOff.Total
				End If
				Return _Total_W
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

		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Temperatura_W As AggregateParameter = Nothing
		Private _BaseFotoCelda_W As AggregateParameter = Nothing
		Private _X_W As AggregateParameter = Nothing
		Private _Cantidad_W As AggregateParameter = Nothing
		Private _Total_W As AggregateParameter = Nothing
		Private _Observacion_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears every cached aggregate and flushes the Query's aggregate parameters together, for
		''' the same reason as WhereClauseReset; the Query's where parameters are left as they are.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Temperatura_W = Nothing
		_BaseFotoCelda_W = Nothing
		_X_W = Nothing
		_Cantidad_W = Nothing
		_Total_W = Nothing
		_Observacion_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
	End Class	


	''' <summary>
	''' Each property builds a new SqlParameter on every read rather than returning a shared
	''' instance, so commands, the load dictionary and where or aggregate parameters never share one
	''' object. Int and Decimal parameters use size 0, and the two text columns use VarChar with
	''' size 4000.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Temperatura As SqlParameter
			Get
				Return New SqlParameter("@Temperatura", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property BaseFotoCelda As SqlParameter
			Get
				Return New SqlParameter("@BaseFotoCelda", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property X As SqlParameter
			Get
				Return New SqlParameter("@X", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Cantidad As SqlParameter
			Get
				Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Total As SqlParameter
			Get
				Return New SqlParameter("@Total", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Observacion As SqlParameter
			Get
				Return New SqlParameter("@Observacion", SqlDbType.VarChar, 4000)
			End Get
		End Property


	End Class

	''' <summary>
	''' Column names as stored in the table; they are the keys passed to the base getters and
	''' setters and the SourceColumn of every command parameter.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Temperatura As String = "Temperatura"
		Public Const BaseFotoCelda As String = "BaseFotoCelda"
		Public Const X As String = "X"
		Public Const Cantidad As String = "Cantidad"
		Public Const Total As String = "Total"
		Public Const Observacion As String = "Observacion"

        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            ' The lookup table is built on the first call and kept in the shared field; every
            ' entry maps a name to itself because column and property names coincide here.
            If ht Is Nothing Then
				
				ht = new Hashtable
				
				ht(Id) = Id
				ht(Consecutivo) = Consecutivo
				ht(Temperatura) = Temperatura
				ht(BaseFotoCelda) = BaseFotoCelda
				ht(X) = X
				ht(Cantidad) = Cantidad
				ht(Total) = Total
				ht(Observacion) = Observacion

			End If
			
			' A name that is not a key makes the Hashtable indexer return Nothing. Example:
			' ToPropertyName("Cantidad") returns "Cantidad", while ToPropertyName("s_Cantidad")
			' returns Nothing because string-property names are not keys.
			Return CType(ht(columnName), String)

		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class

	''' <summary>
	''' Property names of the typed accessors; ToColumnName uses the same lazily built identity map,
	''' so ToColumnName("Total") returns "Total" and a name outside the eight returns Nothing.
	''' </summary>
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Temperatura As String = "Temperatura"
		Public Const BaseFotoCelda As String = "BaseFotoCelda"
		Public Const X As String = "X"
		Public Const Cantidad As String = "Cantidad"
		Public Const Total As String = "Total"
		Public Const Observacion As String = "Observacion"

        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then
				
				ht = new Hashtable
				
				ht(Id) = Id
				ht(Consecutivo) = Consecutivo
				ht(Temperatura) = Temperatura
				ht(BaseFotoCelda) = BaseFotoCelda
				ht(X) = X
				ht(Cantidad) = Cantidad
				ht(Total) = Total
				ht(Observacion) = Observacion

			End If

			Return CType(ht(propertyName), String)
	
		End Function
		
		Shared Private ht As Hashtable = Nothing
		
	End Class
	
	''' <summary>
	''' Names of the s_ string properties, carrying the s_ prefix; neither lookup function above
	''' includes them as keys.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Temperatura As String = "s_Temperatura"
		Public Const BaseFotoCelda As String = "s_BaseFotoCelda"
		Public Const X As String = "s_X"
		Public Const Cantidad As String = "s_Cantidad"
		Public Const Total As String = "s_Total"
		Public Const Observacion As String = "s_Observacion"

	End Class
	
End Class
