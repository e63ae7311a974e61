' Maps rows of the recibos2_2000 table onto a dOOdads SqlClientEntity. Typed and string-typed
' properties read and write the current row's columns by the database names held in ColumnNames.
' Loads, inserts, updates and deletes all go through stored procedures named from
' SchemaStoredProcedure plus a proc_recibos2_2000 prefix. Filtering and aggregation go through the
' lazily built Where and Aggregate clause objects, which push parameters into the entity's Query
' and keep one cached parameter per column until reset. FlushData drops both clause objects, so
' after a flush Where and Aggregate hand out fresh clauses rather than the ones fetched before it.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

''' <summary>
''' Columns of its twin egresos2_2000, with Numero typed as the key of recibos1_2000 (VarChar 20).
''' </summary>
Public MustInherit Class _recibos2_2000
	Inherits SqlClientEntity

	''' <summary>
	''' Both QuerySource and MappingName are set to the table name recibos2_2000.
	''' </summary>
	Public Sub New() 
		Me.QuerySource = "recibos2_2000"
		Me.MappingName = "recibos2_2000"
	End Sub

	''' <summary>
	''' Only defers to the base AddNew; no column of the new row gets a default value here.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	Public Overrides Sub FlushData()
		' Clearing both clause fields makes the next read of Where or Aggregate build a fresh
		' clause with empty caches; keeping them would hand back parameter objects cached before
		' the flush.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	
	
	#Region "LoadAll Methods"
	'=================================================================
	'  	Public Function LoadAll() As Boolean
	'=================================================================
	'  Loads all of the records in the database, and sets the currentRow to the first row
	'=================================================================
	Public Function LoadAll() As Boolean
	
    	' The LoadAll procedure takes no arguments, so the list is left as Nothing instead of
    	' being created empty.
    	Dim paramList As ListDictionary = Nothing
    	
		
    	' The procedure name is the schema prefix followed by proc_recibos2_2000LoadAll, all
    	' inside one pair of square brackets; LoadFromSql's Boolean result is returned unchanged.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_recibos2_2000LoadAll]", paramList, CommandType.StoredProcedure)
		
	End Function

	#End Region
	
	#Region "LoadByPrimaryKey Methods"
	'=================================================================
	'  	Public Overridable Function LoadByPrimaryKey()  As Boolean
	'=================================================================
	'  Loads a single row of via the primary key
	'=================================================================
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		' Keys of the list are SqlParameter objects from Parameters, each a new instance, and
		' values are what gets bound, so LoadByPrimaryKey(7) passes @Id = 7 to the procedure.
		Dim paramList As ListDictionary = New ListDictionary()
		paramList.Add(_recibos2_2000.Parameters.Id, Id)

		
		' The Boolean comes straight from LoadFromSql; this method adds no check of its own for an
		' Id that matches no row.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_recibos2_2000LoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

	End Function

	#End Region
	
	
	#Region "Properties"	
		''' <summary>
		''' Each typed property reads and writes the current row through the base Get and Set
		''' helpers, keyed by the ColumnNames constant, so that constant and not the property name
		''' must match the loaded table's column. Only the s_ variants test IsColumnNull before
		''' reading.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		''' <summary>
		''' Anulado and Naturaleza are Integer columns; this class places no range on them, so any
		''' Integer passes straight through SetInteger.
		''' </summary>
		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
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

		Public Overridable Property Factura As String
			Get
				Return MyBase.GetString(ColumnNames.Factura)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Factura, Value)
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

		Public Overridable Property Cuentacontable As String
			Get
				Return MyBase.GetString(ColumnNames.Cuentacontable)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Cuentacontable, Value)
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

		Public Overridable Property Id As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Ordenpago As String
			Get
				Return MyBase.GetString(ColumnNames.Ordenpago)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Ordenpago, Value)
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

		Public Overridable Property CANTIDAD As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.CANTIDAD)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.CANTIDAD, Value)
			End Set
		End Property


	#End Region  

	
	#Region "String Properties"

		''' <summary>
		''' String-typed twins of the typed properties. A null column reads as String.Empty, and
		''' assigning String.Empty stores a database null. Any other string goes through the base
		''' SetXAsString helper, and that helper's result is then assigned through the typed
		''' property.
		''' </summary>
		Public Overridable Property s_Numero As String
			Get
				' Testing IsColumnNull first is what lets a null column read as String.Empty
				' instead of passing through GetStringAsString.
				If Me.IsColumnNull(ColumnNames.Numero) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Numero)
				End If
			End Get
			Set(ByVal Value As String)
				' String.Empty = value is also True when value is Nothing, because VB's string =
				' treats Nothing as an empty string, so both cases clear the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					' Non-empty input goes to SetStringAsString, and its result is assigned back
					' through Numero, so the column ends up written by the same SetString path the
					' typed property uses.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Worked case: assigning "1" goes through SetIntegerAsString and ends with Anulado = 1.
		''' Assigning "" makes the column null, and the getter then returns "" rather than "0".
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

		Public Overridable Property s_Nit As String
			Get
				If Me.IsColumnNull(ColumnNames.Nit) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Nit)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Nit)
				Else
					Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Factura)
				Else
					Me.Factura = MyBase.SetStringAsString(ColumnNames.Factura, Value)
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
		''' Assigning "" nulls the valor column, so a later read of s_Valor gives ""; any non-null
		''' value is formatted by GetDecimalAsString.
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cuentacontable)
				Else
					Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Naturaleza)
				Else
					Me.Naturaleza = MyBase.SetIntegerAsString(ColumnNames.Naturaleza, Value)
				End If
			End Set
		End Property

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

		Public Overridable Property s_Ordenpago As String
			Get
				If Me.IsColumnNull(ColumnNames.Ordenpago) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Ordenpago)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Ordenpago)
				Else
					Me.Ordenpago = MyBase.SetStringAsString(ColumnNames.Ordenpago, Value)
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
		''' Decimal like s_Valor. CANTIDAD is one of the two uppercase column names, so the key used
		''' here is "CANTIDAD", not "cantidad".
		''' </summary>
		Public Overridable Property s_CANTIDAD As String
			Get
				If Me.IsColumnNull(ColumnNames.CANTIDAD) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.CANTIDAD)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CANTIDAD)
				Else
					Me.CANTIDAD = MyBase.SetDecimalAsString(ColumnNames.CANTIDAD, Value)
				End If
			End Set
		End Property


	#End Region	

	#Region "Where Clause"
    ''' <summary>
    ''' Builds the filter for the entity's Query. Each column property creates an equality
    ''' WhereParameter and registers it with the Query. The clause keeps the first parameter per
    ''' column, so later reads change that same condition instead of adding another.
    ''' </summary>
    Public class WhereClause

        #Region "TearOff's"
        ''' <summary>
        ''' Uncached counterpart: every property read creates and registers a new WhereParameter.
        ''' Reading TearOff.Nit twice therefore adds two conditions on nit, which is how one column
        ''' can be filtered more than once.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                ' Keeps the owning clause so the properties can reach its private _entity, which a
                ' nested class is allowed to read.
                Me._clause = clause
            End Sub

            Public ReadOnly Property Numero() As WhereParameter
                Get
                    ' The operand starts as Equal. The caller can still change the returned object
                    ' after it is registered, because the Query was given this same reference.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
                    ' Registration happens on every read of this property, before the caller has
                    ' set any value on the parameter.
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

            Public ReadOnly Property Nit() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Factura() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Factura, Parameters.Factura, WhereParameter.Operand.Equal)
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

            Public ReadOnly Property Cuentacontable() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable, WhereParameter.Operand.Equal)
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

            Public ReadOnly Property Id() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Ordenpago() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Ordenpago, Parameters.Ordenpago, WhereParameter.Operand.Equal)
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

            Public ReadOnly Property CANTIDAD() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' The WhereClause whose entity receives the parameters; it is set once, in the
            ''' constructor.
            ''' </summary>
            Private _clause as WhereClause
        End Class
        #End Region	

    	''' <summary>
    	''' Lazily takes one parameter from TearOff and caches it. The first read of Where.Numero
    	''' registers a condition; later reads return the same object and register nothing more.
    	''' </summary>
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

		Public ReadOnly Property Nit() As WhereParameter 
			Get
			    If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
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

		Public ReadOnly Property Cuentacontable() As WhereParameter 
			Get
			    If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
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

		Public ReadOnly Property Id() As WhereParameter 
			Get
			    If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Ordenpago() As WhereParameter 
			Get
			    If _Ordenpago_W Is Nothing Then
					_Ordenpago_W = TearOff.Ordenpago
				End If
				Return _Ordenpago_W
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

		Public ReadOnly Property CANTIDAD() As WhereParameter 
			Get
			    If _CANTIDAD_W Is Nothing Then
					_CANTIDAD_W = TearOff.CANTIDAD
				End If
				Return _CANTIDAD_W
			End Get
		End Property

		''' <summary>
		''' One cache field per column. Nothing means no condition for that column has been created
		''' through the cached properties since the last reset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Factura_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _Naturaleza_W As WhereParameter = Nothing
		Private _Id_W As WhereParameter = Nothing
		Private _Ordenpago_W As WhereParameter = Nothing
		Private _CCOSTOS_W As WhereParameter = Nothing
		Private _CANTIDAD_W As WhereParameter = Nothing

			''' <summary>
			''' Both halves must run. Clearing only the caches would leave the old conditions in
			''' Query. Flushing only Query would leave cached parameters that the properties hand
			''' back without registering them again.
			''' </summary>
			Public Sub WhereClauseReset()

			_Numero_W = Nothing
			_Anulado_W = Nothing
			_Nit_W = Nothing
			_Factura_W = Nothing
			_Descripcion_W = Nothing
			_Valor_W = Nothing
			_Cuentacontable_W = Nothing
			_Naturaleza_W = Nothing
			_Id_W = Nothing
			_Ordenpago_W = Nothing
			_CCOSTOS_W = Nothing
			_CANTIDAD_W = Nothing
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
		''' <summary>
		''' The entity reference is kept, and every parameter this clause creates is added to that
		''' entity's Query.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		Private _TearOff As TearOffWhereParameter = Nothing
		''' <summary>
		''' One tear-off object per clause, created on first use. It holds no per-column state, so
		''' sharing it across reads changes nothing.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _TearOff Is Nothing then
					_TearOff = new TearOffWhereParameter(Me)
				End If

				Return _TearOff
			End Get
		End Property

		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Created on first access and bound to this entity. FlushData sets _whereClause to Nothing, so
    ''' the next access starts a clause with empty caches.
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
    ''' Same lazy pattern as WhereClause, but it registers AggregateParameter objects through
    ''' AddAggregateParameter. The constructor used here takes only the column name and parameter,
    ''' with no operand.
    ''' </summary>
    Public class AggregateClause

        #Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read adds another AggregateParameter for the column, so two reads of TearOff.Valor
		''' put valor into the Query's aggregate list twice.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
	
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					' The local is named where but holds an AggregateParameter. It is registered
					' before being returned, just as in the where tear-offs.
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

			Public ReadOnly Property Nit() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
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

			Public ReadOnly Property Cuentacontable() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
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

			Public ReadOnly Property Id() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ordenpago() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ordenpago, Parameters.Ordenpago)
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

			Public ReadOnly Property CANTIDAD() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' The first read caches and registers the parameter; repeated reads of Aggregate.Numero
		''' return that same parameter and add nothing.
		''' </summary>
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

		Public ReadOnly Property Nit() As AggregateParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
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

		Public ReadOnly Property Cuentacontable() As AggregateParameter 
			Get
				If _Cuentacontable_W Is Nothing Then
					_Cuentacontable_W = TearOff.Cuentacontable
				End If
				Return _Cuentacontable_W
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

		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Ordenpago() As AggregateParameter 
			Get
				If _Ordenpago_W Is Nothing Then
					_Ordenpago_W = TearOff.Ordenpago
				End If
				Return _Ordenpago_W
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

		Public ReadOnly Property CANTIDAD() As AggregateParameter 
			Get
				If _CANTIDAD_W Is Nothing Then
					_CANTIDAD_W = TearOff.CANTIDAD
				End If
				Return _CANTIDAD_W
			End Get
		End Property

		''' <summary>
		''' Cache fields mirroring those of WhereClause. Nothing means no cached aggregate for that
		''' column since the last reset.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Factura_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Cuentacontable_W As AggregateParameter = Nothing
		Private _Naturaleza_W As AggregateParameter = Nothing
		Private _Id_W As AggregateParameter = Nothing
		Private _Ordenpago_W As AggregateParameter = Nothing
		Private _CCOSTOS_W As AggregateParameter = Nothing
		Private _CANTIDAD_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached parameters and the Query's aggregate list together, for the same
		''' reason as WhereClauseReset: either half alone leaves the two out of step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Anulado_W = Nothing
		_Nit_W = Nothing
		_Factura_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Cuentacontable_W = Nothing
		_Naturaleza_W = Nothing
		_Id_W = Nothing
		_Ordenpago_W = Nothing
		_CCOSTOS_W = Nothing
		_CANTIDAD_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		Private _TearOff As TearOffAggregateParameter = Nothing
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _TearOff Is Nothing then
					_TearOff = new TearOffAggregateParameter(Me)
				End If

				Return _TearOff
			End Get
		End Property

		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Created on first access and bound to this entity. FlushData nulls _aggregateClause, so the
    ''' next access begins with empty caches.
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

	Protected Overrides Function GetInsertCommand() as IDbCommand
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_recibos2_2000Insert]" 

    	'  Create the parameters for the dbCommand
		CreateParameters(cmd)

    	'  Add output parameter
		Dim p As SqlParameter
    	' The lookup by ParameterName ("@Id") works only after CreateParameters has added that
    	' parameter; the fresh Parameters.Id instance is read here just for its name.
    	p = cmd.Parameters(Parameters.Id.ParameterName)
  		p.Direction = ParameterDirection.Output
		
		Return cmd
	
	End Function
	
	Protected Overrides Function GetUpdateCommand() as IDbCommand
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_recibos2_2000Update]"
		
		CreateParameters(cmd) 
		
		Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() as IDbCommand
    	Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_recibos2_2000Delete]" 
    	
    	Dim p As SqlParameter
    	' Parameters.Id returns a new SqlParameter on each read. ADO.NET will not add a parameter
    	' that already belongs to another command's collection, so a fresh one is needed here.
    	p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current
	
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Shared by insert and update. Each SourceColumn is the ColumnNames value a data adapter uses
	''' to pull that parameter's value from the row, and SourceVersion Current takes the edited
	''' value rather than the original.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
    	Dim p As SqlParameter

    	p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

    	p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

    	p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

    	p = cmd.Parameters.Add(Parameters.Factura)
		p.SourceColumn = ColumnNames.Factura
		p.SourceVersion = DataRowVersion.Current

    	p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

    	p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

    	p = cmd.Parameters.Add(Parameters.Cuentacontable)
		p.SourceColumn = ColumnNames.Cuentacontable
		p.SourceVersion = DataRowVersion.Current

    	p = cmd.Parameters.Add(Parameters.Naturaleza)
		p.SourceColumn = ColumnNames.Naturaleza
		p.SourceVersion = DataRowVersion.Current

    	' @Id is added as input here. GetInsertCommand turns this same parameter into an output
    	' afterwards, while GetUpdateCommand leaves it as input.
    	p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

    	p = cmd.Parameters.Add(Parameters.Ordenpago)
		p.SourceColumn = ColumnNames.Ordenpago
		p.SourceVersion = DataRowVersion.Current

    	p = cmd.Parameters.Add(Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current

    	p = cmd.Parameters.Add(Parameters.CANTIDAD)
		p.SourceColumn = ColumnNames.CANTIDAD
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
	#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every read, so no two commands share an instance.
	''' The names must match the stored procedures' parameter names.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Char and VarChar sizes are the lengths sent to the server. SqlClient cuts an
				' input value longer than Size down to that length, so a 25-character Numero is
				' sent as its first 20. SQL Server pads char columns with trailing spaces, so
				' Nit and CCOSTOS can read back longer than they were written.
				Return New SqlParameter("@Numero", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' Size 0 on Int and Decimal parameters: fixed-size SQL types take their length
				' from the type itself, so the size given here has no effect on them.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Factura As SqlParameter
			Get
				Return New SqlParameter("@Factura", SqlDbType.VarChar, 12)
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

		Public Shared ReadOnly Property Cuentacontable As SqlParameter
			Get
				Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Naturaleza As SqlParameter
			Get
				Return New SqlParameter("@Naturaleza", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Id is the only parameter whose direction is changed anywhere in this class; it
				' becomes Output in GetInsertCommand.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Ordenpago As SqlParameter
			Get
				Return New SqlParameter("@Ordenpago", SqlDbType.VarChar, 12)
			End Get
		End Property

		Public Shared ReadOnly Property CCOSTOS As SqlParameter
			Get
				Return New SqlParameter("@CCOSTOS", SqlDbType.Char, 20)
			End Get
		End Property

		Public Shared ReadOnly Property CANTIDAD As SqlParameter
			Get
				Return New SqlParameter("@CANTIDAD", SqlDbType.Decimal, 0)
			End Get
		End Property

	End Class
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Column names as the loaded table holds them; all are lowercase except CCOSTOS and CANTIDAD.
	''' These strings, not the property names, are the keys for every Get, Set, IsColumnNull and
	''' SourceColumn in this class.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero" 
		Public Const Anulado As String = "anulado" 
		Public Const Nit As String = "nit" 
		Public Const Factura As String = "factura" 
		Public Const Descripcion As String = "descripcion" 
		Public Const Valor As String = "valor" 
		Public Const Cuentacontable As String = "cuentacontable" 
		Public Const Naturaleza As String = "naturaleza" 
		Public Const Id As String = "id" 
		Public Const Ordenpago As String = "ordenpago" 
		Public Const CCOSTOS As String = "CCOSTOS" 
		Public Const CANTIDAD As String = "CANTIDAD" 

		''' <summary>
		''' The Hashtable is filled on the first call and reused afterwards. Lookups are
		''' case-sensitive, so ToPropertyName("numero") gives "Numero", while
		''' ToPropertyName("Numero") finds no key.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				' Keys are ColumnNames constants and values are PropertyNames constants. A new
				' column needs an entry both here and in ToColumnName.
				ht(Numero) = _recibos2_2000.PropertyNames.Numero
				ht(Anulado) = _recibos2_2000.PropertyNames.Anulado
				ht(Nit) = _recibos2_2000.PropertyNames.Nit
				ht(Factura) = _recibos2_2000.PropertyNames.Factura
				ht(Descripcion) = _recibos2_2000.PropertyNames.Descripcion
				ht(Valor) = _recibos2_2000.PropertyNames.Valor
				ht(Cuentacontable) = _recibos2_2000.PropertyNames.Cuentacontable
				ht(Naturaleza) = _recibos2_2000.PropertyNames.Naturaleza
				ht(Id) = _recibos2_2000.PropertyNames.Id
				ht(Ordenpago) = _recibos2_2000.PropertyNames.Ordenpago
				ht(CCOSTOS) = _recibos2_2000.PropertyNames.CCOSTOS
				ht(CANTIDAD) = _recibos2_2000.PropertyNames.CANTIDAD

			End If
			
			' Hashtable returns Nothing for a missing key, and CType of Nothing to String stays
			' Nothing, so an unknown name yields Nothing and no exception is raised.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by all instances; it stays Nothing until the first ToPropertyName call fills it.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Names of the typed properties, paired one to one with the constants in ColumnNames.
	''' </summary>
	Public class PropertyNames
	
		Public Const Numero As String = "Numero" 
		Public Const Anulado As String = "Anulado" 
		Public Const Nit As String = "Nit" 
		Public Const Factura As String = "Factura" 
		Public Const Descripcion As String = "Descripcion" 
		Public Const Valor As String = "Valor" 
		Public Const Cuentacontable As String = "Cuentacontable" 
		Public Const Naturaleza As String = "Naturaleza" 
		Public Const Id As String = "Id" 
		Public Const Ordenpago As String = "Ordenpago" 
		Public Const CCOSTOS As String = "CCOSTOS" 
		Public Const CANTIDAD As String = "CANTIDAD" 

		''' <summary>
		''' Reverse of ToPropertyName: ToColumnName("Valor") gives "valor" and
		''' ToColumnName("CCOSTOS") gives "CCOSTOS"; an unknown or wrongly cased name returns
		''' Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Numero) = _recibos2_2000.ColumnNames.Numero
				ht(Anulado) = _recibos2_2000.ColumnNames.Anulado
				ht(Nit) = _recibos2_2000.ColumnNames.Nit
				ht(Factura) = _recibos2_2000.ColumnNames.Factura
				ht(Descripcion) = _recibos2_2000.ColumnNames.Descripcion
				ht(Valor) = _recibos2_2000.ColumnNames.Valor
				ht(Cuentacontable) = _recibos2_2000.ColumnNames.Cuentacontable
				ht(Naturaleza) = _recibos2_2000.ColumnNames.Naturaleza
				ht(Id) = _recibos2_2000.ColumnNames.Id
				ht(Ordenpago) = _recibos2_2000.ColumnNames.Ordenpago
				ht(CCOSTOS) = _recibos2_2000.ColumnNames.CCOSTOS
				ht(CANTIDAD) = _recibos2_2000.ColumnNames.CANTIDAD

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' A separate shared table from the one in ColumnNames, filled lazily on the first
		''' ToColumnName call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ properties, each the typed property name with an s_ prefix, for code that
	''' refers to the string-typed twins by name.
	''' </summary>
	Public class StringPropertyNames
	
		Public Const Numero As String = "s_Numero" 
		Public Const Anulado As String = "s_Anulado" 
		Public Const Nit As String = "s_Nit" 
		Public Const Factura As String = "s_Factura" 
		Public Const Descripcion As String = "s_Descripcion" 
		Public Const Valor As String = "s_Valor" 
		Public Const Cuentacontable As String = "s_Cuentacontable" 
		Public Const Naturaleza As String = "s_Naturaleza" 
		Public Const Id As String = "s_Id" 
		Public Const Ordenpago As String = "s_Ordenpago" 
		Public Const CCOSTOS As String = "s_CCOSTOS" 
		Public Const CANTIDAD As String = "s_CANTIDAD" 

	End Class
	#End Region		
	
End Class
