' Maps the nd_cxc2_2000 table onto a MyGeneration dOOdads SqlClientEntity. Typed and string-typed
' properties read and write the current row's columns, and stored procedures named after the table
' load, insert, update and delete rows. Queries are built through the Where and Aggregate
' properties, which lazily create one WhereClause and one AggregateClause per entity. Each
' per-column property on those clauses registers a parameter with the entity's Query object, which
' holds that shared state until a reset or FlushData clears it. Save commands take their
' SqlParameter objects from the nested Parameters class and bind them to the columns named in
' ColumnNames, so both must match the procedures' parameter names and the table's column names.
#Region "Namespace Imports"
Imports System.Data.SqlClient
Imports System.Collections.Specialized
Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' MustInherit, so callers need a concrete subclass; the Overridable loaders and properties let
''' that subclass change load and column behaviour.
''' </summary>
Public MustInherit Class _nd_cxc2_2000
	Inherits SqlClientEntity

		''' <summary>
		''' QuerySource and MappingName both carry the table name; the base class uses them to name
		''' the table it queries and maps, and the constructor sets them before any load can run.
		''' </summary>
		Public Sub New()
			Me.QuerySource = "nd_cxc2_2000"
			Me.MappingName = "nd_cxc2_2000"
		End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Keeps one cached WhereParameter per column for the owning entity. A parameter is created and
    ''' added to the entity's Query on first access only, so reading Where.Valor twice yields one
    ''' condition, not two.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Unlike the cached properties of WhereClause, every read here builds a fresh
		''' WhereParameter and adds it to the Query. Reading TearOff.Valor twice adds two separate
		''' conditions on valor, for example the two bounds of a range.
		''' </summary>
		Public class TearOffWhereParameter

			''' <summary>
			''' The clause is stored so that each property can reach the entity through
			''' _clause._entity, a private field of the enclosing class that a nested class is
			''' allowed to read.
			''' </summary>
			Public Sub New(ByVal clause as WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' The new SqlParameter from Parameters is paired with the column name, and the
					' add happens inside the getter, so merely reading the property changes the
					' query.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Id() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Factura() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Factura, Parameters.Factura)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cuentacontable() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Naturaleza() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Naturaleza, Parameters.Naturaleza)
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

			Public ReadOnly Property Descripcion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion)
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


			''' <summary>
			''' Back-reference to the owning clause, set once in the constructor and never replaced.
			''' </summary>
			Private _clause as WhereClause
		End Class
#End Region

		' ColumnName Parameters
    Public ReadOnly Property Numero() As WhereParameter 
        Get
            ' Lazy cache: only the first read goes through TearOff and so registers a condition;
            ' later reads return the same object, so any value or operator set on it applies to
            ' that one condition.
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

    Public ReadOnly Property Factura() As WhereParameter 
        Get
            If _Factura_W Is Nothing Then
                _Factura_W = TearOff.Factura
            End If
            Return _Factura_W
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

    Public ReadOnly Property Anulado() As WhereParameter 
        Get
            If _Anulado_W Is Nothing Then
                _Anulado_W = TearOff.Anulado
            End If
            Return _Anulado_W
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

    Public ReadOnly Property CCOSTOS() As WhereParameter 
        Get
            If _CCOSTOS_W Is Nothing Then
                _CCOSTOS_W = TearOff.CCOSTOS
            End If
            Return _CCOSTOS_W
        End Get
    End Property

		''' <summary>
		''' Each stays Nothing until its property is first read, and WhereClauseReset returns all
		''' nine to Nothing.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Id_W As WhereParameter = Nothing
		Private _Factura_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Naturaleza_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _CCOSTOS_W As WhereParameter = Nothing

	''' <summary>
	''' Clears the cached parameters and the Query's where list together. Flushing only the query
	''' would leave cached objects that are no longer registered, and the next Where.Numero read
	''' would return one without re-adding it. Clearing only the caches would leave the old
	''' conditions in the query.
	''' </summary>
	Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Id_W = Nothing
		_Factura_W = Nothing
		_Cuentacontable_W = Nothing
		_Valor_W = Nothing
		_Naturaleza_W = Nothing
		_Anulado_W = Nothing
		_Descripcion_W = Nothing
		_CCOSTOS_W = Nothing
			Me._entity.Query.FlushWhereParameters()

	End Sub
	
		''' <summary>
		''' Entity whose Query receives every parameter this clause builds; the entity's Where
		''' property passes itself in here.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created on the first use of TearOff and then reused for the life of this clause; the
		''' tear-off keeps no per-column state of its own.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property


    End Class

#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates. Its cached per-column properties add one
    ''' AggregateParameter each to the entity's Query, while TearOff adds a new one on every read.
    ''' </summary>
    Public Class AggregateClause

        ''' <summary>
        ''' The entity's Aggregate property calls this with the entity itself, whose Query collects
        ''' the aggregate parameters.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Built lazily once per clause, like the where-side tear-off.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each property read creates and registers a new AggregateParameter, so repeated reads of
		''' the same column add repeated aggregates.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause as AggregateClause)
				Me._clause = clause
			End Sub
		
	
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				' Registered through AddAggregateParameter, so it goes into the Query's aggregate
				' list, which AggregateClauseReset flushes, not into the where list.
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

		Public ReadOnly Property Factura() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Factura, Parameters.Factura)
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

		Public ReadOnly Property Anulado() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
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

		Public ReadOnly Property CCOSTOS() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			''' <summary>
			''' Owning clause, used only to reach its entity's Query.
			''' </summary>
			Private _clause as AggregateClause
		End Class
#End Region	

		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				' Same lazy cache as on the where side: the first read registers a parameter and
				' later reads reuse it.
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

		Public ReadOnly Property Factura() As AggregateParameter 
			Get
				If _Factura_W Is Nothing Then
					_Factura_W = TearOff.Factura
				End If
				Return _Factura_W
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

		Public ReadOnly Property Anulado() As AggregateParameter 
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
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

		Public ReadOnly Property CCOSTOS() As AggregateParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
			End Get
		End Property

		''' <summary>
		''' Cached aggregate parameters, Nothing until first read and reset together by
		''' AggregateClauseReset.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Id_W As AggregateParameter = Nothing
		Private _Factura_W As AggregateParameter = Nothing
		Private _Cuentacontable_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Naturaleza_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _CCOSTOS_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the caches and flushes the Query's aggregate parameters in one step, for the same
		''' reason as WhereClauseReset: the caches and the query's list have to agree.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Id_W = Nothing
		_Factura_W = Nothing
		_Cuentacontable_W = Nothing
		_Valor_W = Nothing
		_Naturaleza_W = Nothing
		_Anulado_W = Nothing
		_Descripcion_W = Nothing
		_CCOSTOS_W = Nothing
		Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Entity whose Query collects the aggregate parameters built by this clause.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	


#End Region	

#Region "Properties" 
		''' <summary>
		''' Only forwards to the base, so a subclass can extend it; no column defaults are set here.
		''' </summary>
		Public Overrides Sub AddNew()
			MyBase.AddNew()
		End Sub
	
		''' <summary>
		''' Drops both clause objects before the base flush so that the next Where or Aggregate read
		''' builds a new clause with empty caches. Without this, cached parameters from before the
		''' flush would be handed out again and not re-added.
		''' </summary>
		Public Overrides Sub FlushData()
			Me._whereClause = nothing
			Me._aggregateClause = nothing
			MyBase.FlushData()
		End Sub
		
				
		Public Function LoadAll() As Boolean
	
			' Left as Nothing because the LoadAll procedure takes no arguments.
			Dim parms As ListDictionary = Nothing
			
	
			' SchemaStoredProcedure is placed inside the square brackets in front of the procedure
			' name, and every procedure name in this class is built the same way. The Boolean
			' comes straight from the base LoadFromSql.
			Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nd_cxc2_2000LoadAll]", parms)
	
		End Function
	
		Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean
	
			Dim parms As ListDictionary = New ListDictionary()
			parms.Add(_nd_cxc2_2000.Parameters.Id, Id)
	
			Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nd_cxc2_2000LoadByPrimaryKey]", parms)
	
		End Function

		''' <summary>
		''' Maps to nd_cxc2_2000.numero
		''' </summary>
		Public Overridable Property Numero As String
			Get
				' Typed accessors pass a ColumnNames constant to the base getters and setters, so
				' a wrong constant still compiles and shows up only at run time.
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		''' <summary>
		''' Maps to nd_cxc2_2000.id
		''' </summary>
		Public Overridable Property Id As Integer
			Get
				' Id is the key used by LoadByPrimaryKey and by the delete command, and it is an
				' output parameter on insert.
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		''' <summary>
		''' Maps to nd_cxc2_2000.factura
		''' </summary>
		Public Overridable Property Factura As String
			Get
				Return MyBase.GetString(ColumnNames.Factura)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Factura, Value)
			End Set
		End Property

		''' <summary>
		''' Maps to nd_cxc2_2000.cuentacontable
		''' </summary>
		Public Overridable Property Cuentacontable As String
			Get
				Return MyBase.GetString(ColumnNames.Cuentacontable)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Cuentacontable, Value)
			End Set
		End Property

		''' <summary>
		''' Maps to nd_cxc2_2000.valor
		''' </summary>
		Public Overridable Property Valor As Decimal
			Get
				' Valor is the only Decimal column; the matching @Valor parameter is created
				' without a precision or scale.
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		''' <summary>
		''' Maps to nd_cxc2_2000.naturaleza
		''' </summary>
		Public Overridable Property Naturaleza As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Naturaleza)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Naturaleza, Value)
			End Set
		End Property

		''' <summary>
		''' Maps to nd_cxc2_2000.anulado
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
		''' Maps to nd_cxc2_2000.descripcion
		''' </summary>
		Public Overridable Property Descripcion As String
			Get
				Return MyBase.GetString(ColumnNames.Descripcion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Descripcion, Value)
			End Set
		End Property

		''' <summary>
		''' Maps to nd_cxc2_2000.CCOSTOS
		''' </summary>
		Public Overridable Property CCOSTOS As String
			Get
				Return MyBase.GetString(ColumnNames.CCOSTOS)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CCOSTOS, Value)
			End Set
		End Property


#End Region	

#Region "String Properties" 


		Public Overridable Property s_Numero As String
			Get
				' A null column reads as String.Empty, so this getter cannot tell a null from an
				' empty stored string. Writing String.Empty back nulls the column again, so a
				' read-then-write round trip keeps nulls.
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				' The VB = operator on strings treats Nothing as equal to String.Empty, so
				' assigning Nothing also sets the column null.
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' Non-empty text goes through SetStringAsString and then through the typed
					' Numero setter, so an override of Numero also runs on string writes.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Id As String
			Get
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					' Integer columns are turned into text by the base GetIntegerAsString.
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' SetIntegerAsString turns the text into an Integer, and the typed Id setter
					' stores it, so s_Id = "42" stores 42.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Factura As String
			Get
				If Me.IsColumnNull(ColumnNames.Factura) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Factura)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Factura)
				Else
					Me.Factura = MyBase.SetStringAsString(ColumnNames.Factura, Value)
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

		Public Overridable Property s_Valor As String
			Get
				If Me.IsColumnNull(ColumnNames.Valor) Then
					Return String.Empty
				Else
					' Decimal columns are turned into text by the base GetDecimalAsString; a null
					' still reads as String.Empty.
					Return MyBase.GetDecimalAsString(ColumnNames.Valor)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					' SetDecimalAsString turns the text into a Decimal before the typed Valor
					' setter stores it.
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

		Public Overridable Property s_CCOSTOS As String
			Get
				If Me.IsColumnNull(ColumnNames.CCOSTOS) Then
					Return String.Empty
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


#End Region	

#Region "Where Clause"
		''' <summary>
		''' Built on first read and shared by every caller until FlushData sets _whereClause to
		''' Nothing, so all callers see the same cached parameters.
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
		''' Lazily built in the same way as Where and cleared by FlushData as well.
		''' </summary>
		Public ReadOnly Property Aggregate() As AggregateClause
			Get
				If _aggregateClause Is Nothing Then
					_aggregateClause = New AggregateClause(Me)
				End If

				Return _aggregateClause
			End Get
		End Property
		
		Private _whereClause As WhereClause = nothing
		Private _aggregateClause As AggregateClause = nothing
#End Region	

#Region "Save Override"
		Protected Overrides Function GetInsertCommand() As IDbCommand
			Dim cmd As SqlCommand = New SqlCommand
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nd_cxc2_2000Insert]"

			Me.CreateParameters(cmd)
			Dim p as SqlParameter
			' Looked up by name because Parameters.Id returns a new SqlParameter on every read, so
			' the instance that CreateParameters added is not the one a second Parameters.Id call
			' would give.
			p = cmd.Parameters(Parameters.Id.ParameterName)
			p.Direction = ParameterDirection.Output

	
			Return cmd

		End Function

		''' <summary>
		''' Every column, id included, is sent as input, so the update procedure receives the whole
		''' current row.
		''' </summary>
		Protected Overrides Function GetUpdateCommand() As IDbCommand
			Dim cmd As SqlCommand = new SqlCommand
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nd_cxc2_2000Update]"

			Me.CreateParameters(cmd)

			Return cmd

		End Function

		Protected Overrides Function GetDeleteCommand() As IDbCommand
			Dim cmd As SqlCommand = new SqlCommand
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nd_cxc2_2000Delete]"

			Dim p As SqlParameter
			p = cmd.Parameters.Add(Parameters.Id)
			p.SourceColumn = ColumnNames.Id
			p.SourceVersion = DataRowVersion.Current

			Return cmd

		End Function
	
		''' <summary>
		''' Adds one parameter per column, each bound by SourceColumn to its column and reading the
		''' Current row version, so edited values are sent rather than the values as first loaded.
		''' Insert and update share this list, so a new column must be added here as well as to both
		''' procedures.
		''' </summary>
		Private Sub CreateParameters(ByVal cmd As SqlCommand)
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Factura)
		p.SourceColumn = ColumnNames.Factura
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cuentacontable)
		p.SourceColumn = ColumnNames.Cuentacontable
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Naturaleza)
		p.SourceColumn = ColumnNames.Naturaleza
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current


		End Sub	
#End Region	

#Region "Parameters"
		''' <summary>
		''' Each property returns a new SqlParameter on every read because a SqlParameter can belong
		''' to only one command's collection. A shared instance would fail when a second command
		''' tried to add it.
		''' </summary>
		Protected class Parameters 
		
			Public Shared ReadOnly Property Numero As SqlParameter
				Get
					' @Numero is fixed-length Char of 12 while @Factura is VarChar of 12; the size
					' caps how many characters are sent.
					Return New SqlParameter("@Numero", SqlDbType.Char, 12)
				End Get
			End Property
	
			Public Shared ReadOnly Property Id As SqlParameter
				Get
					' A size of 0 on the Int and Decimal parameters has no effect, because their
					' width comes from the type.
					Return New SqlParameter("@Id", SqlDbType.Int, 0)
				End Get
			End Property
	
			Public Shared ReadOnly Property Factura As SqlParameter
				Get
					Return New SqlParameter("@Factura", SqlDbType.VarChar, 12)
				End Get
			End Property
	
			Public Shared ReadOnly Property Cuentacontable As SqlParameter
				Get
					Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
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
	
			Public Shared ReadOnly Property Anulado As SqlParameter
				Get
					Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
				End Get
			End Property
	
			Public Shared ReadOnly Property Descripcion As SqlParameter
				Get
					Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
				End Get
			End Property
	
			Public Shared ReadOnly Property CCOSTOS As SqlParameter
				Get
					Return New SqlParameter("@CCOSTOS", SqlDbType.Char, 20)
				End Get
			End Property
	
		End Class
#End Region	

#Region "ColumnNames"
		''' <summary>
		''' Database column names, all lower case except CCOSTOS. These strings are the keys used by
		''' the base getters and setters and by the SourceColumn bindings.
		''' </summary>
		Public class ColumnNames
		
			Public Const Numero As String = "numero"
			Public Const Id As String = "id"
			Public Const Factura As String = "factura"
			Public Const Cuentacontable As String = "cuentacontable"
			Public Const Valor As String = "valor"
			Public Const Naturaleza As String = "naturaleza"
			Public Const Anulado As String = "anulado"
			Public Const Descripcion As String = "descripcion"
			Public Const CCOSTOS As String = "CCOSTOS"

			''' <summary>
			''' Builds the lookup table on the first call and keeps it in a shared field. Hashtable
			''' keys are case-sensitive, so ToPropertyName("numero") gives "Numero", while "NUMERO"
			''' or an unknown name gives Nothing.
			''' </summary>
			Shared Public Function ToPropertyName(ByVal columnName As String) As String
				If ht Is Nothing Then
					ht = new Hashtable
		
					ht(Numero) = "Numero"
					ht(Id) = "Id"
					ht(Factura) = "Factura"
					ht(Cuentacontable) = "Cuentacontable"
					ht(Valor) = "Valor"
					ht(Naturaleza) = "Naturaleza"
					ht(Anulado) = "Anulado"
					ht(Descripcion) = "Descripcion"
					ht(CCOSTOS) = "CCOSTOS"
				End If
				' A missing key yields Nothing from the Hashtable, and CType turns it into a
				' Nothing String rather than throwing.
				Return CType(ht(columnName), String)
			End Function

			''' <summary>
			''' Shared by every caller; stays Nothing until ToPropertyName is first called.
			''' </summary>
			Shared Private ht As Hashtable = Nothing				
		End Class
		
		''' <summary>
		''' Property names of the typed accessors; ToColumnName is the inverse of
		''' ColumnNames.ToPropertyName.
		''' </summary>
		Public class PropertyNames
		
			Public Const Numero As String = "Numero"
			Public Const Id As String = "Id"
			Public Const Factura As String = "Factura"
			Public Const Cuentacontable As String = "Cuentacontable"
			Public Const Valor As String = "Valor"
			Public Const Naturaleza As String = "Naturaleza"
			Public Const Anulado As String = "Anulado"
			Public Const Descripcion As String = "Descripcion"
			Public Const CCOSTOS As String = "CCOSTOS"

			''' <summary>
			''' Same lazy, case-sensitive table in the other direction: ToColumnName("CCOSTOS")
			''' gives "CCOSTOS" and ToColumnName("Valor") gives "valor".
			''' </summary>
			Shared Public Function ToColumnName(ByVal propertyName As String) As String
				If ht Is Nothing Then
					ht = new Hashtable
		
					ht(Numero) = "numero"
					ht(Id) = "id"
					ht(Factura) = "factura"
					ht(Cuentacontable) = "cuentacontable"
					ht(Valor) = "valor"
					ht(Naturaleza) = "naturaleza"
					ht(Anulado) = "anulado"
					ht(Descripcion) = "descripcion"
					ht(CCOSTOS) = "CCOSTOS"
				End If
				Return CType(ht(propertyName), String)
			End Function

			''' <summary>
			''' A separate shared table from the one in ColumnNames, so the two mappings are kept in
			''' step by hand.
			''' </summary>
			Shared Private ht As Hashtable = Nothing				
		End Class
#End Region	
		
#Region "StringPropertyNames"
		''' <summary>
		''' Names of the s_ string-typed properties, for callers that refer to those properties by
		''' name; unlike the two classes above, it has no lookup function.
		''' </summary>
		Public class StringPropertyNames
		
			Public Const Numero As String = "s_Numero"
			Public Const Id As String = "s_Id"
			Public Const Factura As String = "s_Factura"
			Public Const Cuentacontable As String = "s_Cuentacontable"
			Public Const Valor As String = "s_Valor"
			Public Const Naturaleza As String = "s_Naturaleza"
			Public Const Anulado As String = "s_Anulado"
			Public Const Descripcion As String = "s_Descripcion"
			Public Const CCOSTOS As String = "s_CCOSTOS"
		End Class
#End Region		

End Class
