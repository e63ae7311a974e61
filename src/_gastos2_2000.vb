' Maps the gastos2_2000 table onto a dOOdads SqlClientEntity. Typed and string-form properties
' read and write the current row's columns, and loads and saves go through stored procedures named
' with the proc_gastos2_2000 prefix. The nested Where and Aggregate clauses add parameters to the
' entity's Query, either cached one per column or built fresh through their TearOff objects.
' ColumnNames, PropertyNames and StringPropertyNames keep the naming forms of the nine columns in
' step, and Parameters builds a typed SqlParameter per column for the insert, update and delete
' commands. FlushData discards both clause objects so later queries start with empty caches.
Imports MyGeneration.dOOdads
Imports System.Data.SqlClient
Imports System.Collections.Specialized

''' <summary>
''' Cannot be instantiated directly; a derived class supplies the concrete entity and inherits every
''' member here.
''' </summary>
Public MustInherit Class _gastos2_2000
    Inherits SqlClientEntity

	Public Sub New()
		' The query source and the mapping name are set to the same table name, so a subclass that
		' points at another table or view has to change both.
		Me.QuerySource = "gastos2_2000"
		Me.MappingName = "gastos2_2000"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Sits on top of the entity's Query and keeps at most one cached WhereParameter per column, so
    ''' callers can set a condition per column through Where without registering duplicates.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "TearOff's"
		''' <summary>
		''' Each getter builds a new equality WhereParameter and registers it on the Query on every
		''' read, unlike the cached WhereClause properties. Reading TearOff.Valor twice therefore
		''' gives two separate conditions on valor, such as a lower and an upper bound.
		''' </summary>
		Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
		
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					' The returned instance is the same object that was registered on the Query,
					' so whatever the caller sets on it is what the query uses.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cuentacontable() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Naturaleza() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Naturaleza, Parameters.Naturaleza, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property NIT() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NIT, Parameters.NIT, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Gives access to the owning clause's private _entity, which VB allows because this
			''' class is nested inside WhereClause.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' Created once per WhereClause on first use; it holds nothing but the clause reference, so
		''' reusing it between resets changes nothing.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing then
					_tearOff = new TearOffWhereParameter(Me)
				End If
				
				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffWhereParameter	
#End Region	

		''' <summary>
		''' The first read registers a parameter through TearOff and caches it, and later reads
		''' return that same object. Reading Where.Id many times therefore still leaves exactly one
		''' Id condition in the Query until WhereClauseReset.
		''' </summary>
		Public ReadOnly Property Id() As WhereParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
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

		Public ReadOnly Property Anulado() As WhereParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
			End Get
		End Property

		Public ReadOnly Property Cuentacontable() As WhereParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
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

		Public ReadOnly Property Naturaleza() As WhereParameter 
			Get
				If _Naturaleza_W Is Nothing Then
					_Naturaleza_W = TearOff.Naturaleza
				End If
				Return _Naturaleza_W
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

		Public ReadOnly Property NIT() As WhereParameter 
			Get
				If _NIT_W Is Nothing Then
					_NIT_W = TearOff.NIT
				End If
				Return _NIT_W
			End Get
		End Property

		''' <summary>
		''' Nothing means no condition for that column has been registered since the clause was
		''' created or last reset.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Numero_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Naturaleza_W As WhereParameter = Nothing
		Private _Ccostos_W As WhereParameter = Nothing
		Private _NIT_W As WhereParameter = Nothing

''' <summary>
''' Clearing the caches and flushing the Query have to happen together. Flushing alone would leave
''' cached parameters that are no longer in the Query, and later reads would return them without
''' registering them again. Clearing alone would leave the old conditions active.
''' </summary>
Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Anulado_W = Nothing
		_Cuentacontable_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Naturaleza_W = Nothing
		_Ccostos_W = Nothing
		_NIT_W = Nothing
			Me._entity.Query.FlushWhereParameters()

End Sub
	
		''' <summary>
		''' The entity whose Query receives every parameter built through this clause.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Created on first access and kept until FlushData clears it; the clause is given Me, so its
    ''' parameters land in this entity's Query.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

    Dim _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause, but it builds AggregateParameter objects, which take no operand, and
    ''' registers them with AddAggregateParameter.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "AggregateParameter TearOff's"
    ''' <summary>
    ''' Each read adds a new aggregate parameter to the Query, so the same column can appear more
    ''' than once; the cached properties below add at most one per column.
    ''' </summary>
    Public class TearOffAggregateParameter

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

		Public ReadOnly Property Anulado() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado) 
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Cuentacontable() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable) 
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

		Public ReadOnly Property Naturaleza() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Naturaleza, Parameters.Naturaleza) 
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

		Public ReadOnly Property NIT() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NIT, Parameters.NIT) 
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


		''' <summary>
		''' Reaches the owning clause's private _entity, which is allowed because this class is
		''' nested inside AggregateClause.
		''' </summary>
		Private _clause as AggregateClause
	End Class
	
		
	''' <summary>
	''' Built once per AggregateClause; it holds only the clause reference.
	''' </summary>
	Public ReadOnly Property TearOff As TearOffAggregateParameter
		Get
			If _tearOff Is Nothing then
				_tearOff = new TearOffAggregateParameter(Me)
			End If
				
			Return _tearOff
		End Get
	End Property

		Private _tearOff As TearOffAggregateParameter
#End Region			

		
		''' <summary>
		''' Cached like the where properties: the first read registers through TearOff, and later
		''' reads return the same parameter until AggregateClauseReset.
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

		Public ReadOnly Property Anulado() As AggregateParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
			End Get
		End Property

		Public ReadOnly Property Cuentacontable() As AggregateParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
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

		Public ReadOnly Property Naturaleza() As AggregateParameter 
			Get
				If _Naturaleza_W Is Nothing Then
					_Naturaleza_W = TearOff.Naturaleza
				End If
				Return _Naturaleza_W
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

		Public ReadOnly Property NIT() As AggregateParameter 
			Get
				If _NIT_W Is Nothing Then
					_NIT_W = TearOff.NIT
				End If
				Return _NIT_W
			End Get
		End Property

		Private _Id_W As AggregateParameter = Nothing
		Private _Numero_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Cuentacontable_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Naturaleza_W As AggregateParameter = Nothing
		Private _Ccostos_W As AggregateParameter = Nothing
		Private _NIT_W As AggregateParameter = Nothing

''' <summary>
''' Like WhereClauseReset, this must both clear the caches and flush the Query's aggregate
''' parameters, or the two would drift apart.
''' </summary>
Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Numero_W = Nothing
		_Anulado_W = Nothing
		_Cuentacontable_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Naturaleza_W = Nothing
		_Ccostos_W = Nothing
		_NIT_W = Nothing
		Me._entity.Query.FlushAggregateParameters()

End Sub
	
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Has the same lifecycle as Where: it is built lazily with Me as its entity and dropped by
    ''' FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    Dim _aggregateClause As AggregateClause = Nothing
#End Region	

	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
	
	''' <summary>
	''' Both clause objects are dropped before the base flush, so the next Where or Aggregate access
	''' builds a new clause with empty caches instead of handing back parameters tied to the earlier
	''' query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		

    ''' <summary>
    ''' Passes Nothing as the parameter list because this procedure call carries no arguments; the
    ''' Boolean from LoadFromSql is returned unchanged.
    ''' </summary>
    Public Function LoadAll() As Boolean
    
        Dim parameters As ListDictionary = Nothing
        
    
        ' The command text is SchemaStoredProcedure followed by proc_gastos2_2000LoadAll, wrapped
        ' in square brackets; the Insert, Update, Delete and LoadByPrimaryKey procedures are named
        ' the same way.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_gastos2_2000LoadAll]", parameters, CommandType.StoredProcedure)

    End Function

	''' <summary>
	''' Overridable, so a subclass can change how a single row is looked up; the Boolean from
	''' LoadFromSql is returned as is.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(
			ByVal Id As Integer) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        ' The ListDictionary is keyed by a SqlParameter describing @Id as Int, with the caller's
        ' value; LoadByPrimaryKey(42), for example, sends @Id = 42.
        parameters.Add(_gastos2_2000.Parameters.Id, Id)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_gastos2_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
	End Function		

	#Region "Parameters"
	''' <summary>
	''' Every property returns a new SqlParameter on each read. An ADO.NET SqlParameter can belong
	''' to only one parameter collection at a time, so fresh instances let each command and each
	''' where or aggregate parameter hold its own copy.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' The size of 0 here and on the other Int and Decimal parameters plays no part,
				' because those types have a fixed size; on Char and VarChar the size is the
				' maximum length, for example 12 for @Numero and 40 for @Descripcion.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Cuentacontable As SqlParameter
			Get
				Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
			End Get
		End Property

		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Naturaleza As SqlParameter
			Get
				Return New SqlParameter("@Naturaleza", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Ccostos As SqlParameter
			Get
				Return New SqlParameter("@Ccostos", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property NIT As SqlParameter
			Get
				Return New SqlParameter("@NIT", SqlDbType.Char, 20)
			End Get
		End Property

	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names as the row and the commands' SourceColumn use them; only NIT is
	''' spelled the same way here and in PropertyNames.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "id"
		Public Const Numero As String = "numero"
		Public Const Anulado As String = "anulado"
		Public Const Cuentacontable As String = "cuentacontable"
		Public Const Descripcion As String = "descripcion"
		Public Const Valor As String = "valor"
		Public Const Naturaleza As String = "naturaleza"
		Public Const Ccostos As String = "ccostos"
		Public Const NIT As String = "NIT"

		''' <summary>
		''' Builds the column-to-property lookup on the first call and reuses it afterwards. The
		''' Hashtable compares keys with exact case, so ToPropertyName("ccostos") gives "Ccostos".
		''' ToPropertyName("Ccostos") finds no key and returns Nothing, as does any unknown name,
		''' because CType of Nothing to String is Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _gastos2_2000.PropertyNames.Id
				ht(Numero) = _gastos2_2000.PropertyNames.Numero
				ht(Anulado) = _gastos2_2000.PropertyNames.Anulado
				ht(Cuentacontable) = _gastos2_2000.PropertyNames.Cuentacontable
				ht(Descripcion) = _gastos2_2000.PropertyNames.Descripcion
				ht(Valor) = _gastos2_2000.PropertyNames.Valor
				ht(Naturaleza) = _gastos2_2000.PropertyNames.Naturaleza
				ht(Ccostos) = _gastos2_2000.PropertyNames.Ccostos
				ht(NIT) = _gastos2_2000.PropertyNames.NIT

			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by all instances and filled only once, on the first call to ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region		

	#Region "PropertyNames"
	Public Class PropertyNames
		
		Public const Id As String = "Id"
		Public const Numero As String = "Numero"
		Public const Anulado As String = "Anulado"
		Public const Cuentacontable As String = "Cuentacontable"
		Public const Descripcion As String = "Descripcion"
		Public const Valor As String = "Valor"
		Public const Naturaleza As String = "Naturaleza"
		Public const Ccostos As String = "Ccostos"
		Public const NIT As String = "NIT"

		''' <summary>
		''' This is the reverse lookup, built lazily the same way: ToColumnName("Cuentacontable")
		''' gives "cuentacontable". A wrong-case or unknown name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _gastos2_2000.ColumnNames.Id
				ht(Numero) = _gastos2_2000.ColumnNames.Numero
				ht(Anulado) = _gastos2_2000.ColumnNames.Anulado
				ht(Cuentacontable) = _gastos2_2000.ColumnNames.Cuentacontable
				ht(Descripcion) = _gastos2_2000.ColumnNames.Descripcion
				ht(Valor) = _gastos2_2000.ColumnNames.Valor
				ht(Naturaleza) = _gastos2_2000.ColumnNames.Naturaleza
				ht(Ccostos) = _gastos2_2000.ColumnNames.Ccostos
				ht(NIT) = _gastos2_2000.ColumnNames.NIT

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, for code that refers to those string forms by name, such
	''' as s_Valor.
	''' </summary>
	Public Class StringPropertyNames
		
		Public const Id As String = "s_Id"
		Public const Numero As String = "s_Numero"
		Public const Anulado As String = "s_Anulado"
		Public const Cuentacontable As String = "s_Cuentacontable"
		Public const Descripcion As String = "s_Descripcion"
		Public const Valor As String = "s_Valor"
		Public const Naturaleza As String = "s_Naturaleza"
		Public const Ccostos As String = "s_Ccostos"
		Public const NIT As String = "s_NIT"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' The typed properties read and write the current row through the base class by the
		''' database names in ColumnNames; passing a PropertyNames constant instead would miss the
		''' lowercase columns.
		''' </summary>
		Public Overridable Property Id As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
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

		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
			End Set
		End Property

		Public Overridable Property Cuentacontable As String
			Get
				Return MyBase.GetString(ColumnNames.Cuentacontable)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Cuentacontable, Value)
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

		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		Public Overridable Property Naturaleza As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Naturaleza)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Naturaleza, Value)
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

		Public Overridable Property NIT As String
			Get
				Return MyBase.GetString(ColumnNames.NIT)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NIT, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' A null column reads as String.Empty; otherwise the base class formats the integer.
		''' Setting String.Empty, or Nothing, which VB's string = treats as equal to an empty
		''' string, stores a database null. Any other text is converted by SetIntegerAsString, and
		''' the result is assigned through Id, so an override of Id also runs.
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
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Follows the same rule as s_Id. An empty string stands for null here, so s_Numero cannot
		''' store an empty numero; the typed Numero property is the way to do that.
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

		Public Overridable Property s_Anulado As String
			Get
				If Me.IsColumnNull(ColumnNames.Anulado) Then
					Return String.Empty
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

		Public Overridable Property s_Cuentacontable As String
			Get
				If Me.IsColumnNull(ColumnNames.Cuentacontable) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Cuentacontable)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Cuentacontable)
				Else
					Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, Value)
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
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Descripcion)
				Else
					Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Follows the same null rule, with SetDecimalAsString turning the text into the Decimal
		''' that is assigned through Valor.
		''' </summary>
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

		Public Overridable Property s_Naturaleza As String
			Get
				If Me.IsColumnNull(ColumnNames.Naturaleza) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Naturaleza)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Naturaleza)
				Else
					Me.Naturaleza = MyBase.SetIntegerAsString(ColumnNames.Naturaleza, Value)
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
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Ccostos)
				Else
					Me.Ccostos = MyBase.SetStringAsString(ColumnNames.Ccostos, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NIT As String
			Get
				If Me.IsColumnNull(ColumnNames.NIT) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NIT)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.NIT)
				Else
					Me.NIT = MyBase.SetStringAsString(ColumnNames.NIT, Value)
				End If
			End Set
		End Property


	#End Region

	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_gastos2_2000Insert]"

		CreateParameters(cmd)

		' Parameters.Id is read only to get the name @Id. The SqlParameter it builds is thrown
		' away, and the lookup finds the one CreateParameters added.
		Dim p As SqlParameter = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output

		Return cmd

	End Function

	Protected Overrides Function GetUpdateCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_gastos2_2000Update]"

		CreateParameters(cmd)

		Return cmd

	End Function

	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_gastos2_2000Delete]"

		Dim p As SqlParameter = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		Return cmd

	End Function

	''' <summary>
	''' Adds one parameter per column, each tied to its column through SourceColumn and reading the
	''' row's Current version, so a data adapter running the command fills the values row by row.
	''' Insert and update share this list, so a new column needs an entry here as well as in
	''' Parameters, ColumnNames and PropertyNames.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)

		Dim p As SqlParameter = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cuentacontable)
		p.SourceColumn = ColumnNames.Cuentacontable
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Naturaleza)
		p.SourceColumn = ColumnNames.Naturaleza
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ccostos)
		p.SourceColumn = ColumnNames.Ccostos
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NIT)
		p.SourceColumn = ColumnNames.NIT
		p.SourceVersion = DataRowVersion.Current

	End Sub

	End Class
