' Maps the PlanSepare table onto an entity: typed and string-form properties read and write the
' current row's eight columns by column name, and load, insert, update and delete each run a named
' stored procedure. Where and Aggregate build query conditions. Each clause is created on first
' use and keeps one cached parameter per column, while its TearOff object adds a new parameter to
' the entity's Query on every read. ColumnNames, PropertyNames and Parameters supply the shared
' names and SqlParameter shapes used by the properties, the clauses and the command builders.
' FlushData drops both clause objects, so the next access starts with fresh ones.
#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' MustInherit, so only a derived class is created. Every data property is Overridable, and the
''' string setters assign through the typed properties, so an override in the derived class sees
''' both kinds of write.
''' </summary>
Public MustInherit Class _PlanSepare
	Inherits SqlClientEntity

	Public Sub New()
		' The query source and the mapping name are set to the same table name before any load or
		' save can run.
		Me.QuerySource = "PlanSepare"
		Me.MappingName = "PlanSepare"
	End Sub

#Region "Where Clause"
	''' <summary>
	''' Holds the owning entity and, for each column, at most one cached WhereParameter obtained
	''' through TearOff since the last reset.
	''' </summary>
	Public Class WhereClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

#Region "TearOff's"
		''' <summary>
		''' Each property read builds a new WhereParameter with a fresh SqlParameter and registers
		''' it with the entity's Query straight away. Reading TearOff.Fecha twice therefore puts two
		''' separate Fecha conditions into the query, which the cached properties of WhereClause
		''' cannot do.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Equal is only the operand the new condition starts with. The condition is
					' added to the query before the caller has touched the returned object.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Total() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Total, Parameters.Total, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TotalAbonado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TotalAbonado, Parameters.TotalAbonado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Iva() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Iva, Parameters.Iva, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back reference to the owning clause. Being nested, this class can reach the clause's
			''' private _entity through it.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' Created once per clause and reused, so every cached column property draws from the same
		''' tear-off.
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
#End Region 	

		''' <summary>
		''' The first read calls TearOff.Numero, which adds the condition to the Query, and stores
		''' the result. Later reads return that same object without adding again, so reading
		''' Where.Numero three times yields one Numero condition.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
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

		Public ReadOnly Property Nit() As WhereParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
			End Get
		End Property

		Public ReadOnly Property Bodega() As WhereParameter 
			Get
				If _Bodega_W Is Nothing Then
					_Bodega_W = TearOff.Bodega
				End If
				Return _Bodega_W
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

		Public ReadOnly Property Total() As WhereParameter 
			Get
				If _Total_W Is Nothing Then
					_Total_W = TearOff.Total
				End If
				Return _Total_W
			End Get
		End Property

		Public ReadOnly Property TotalAbonado() As WhereParameter 
			Get
				If _TotalAbonado_W Is Nothing Then
					_TotalAbonado_W = TearOff.TotalAbonado
				End If
				Return _TotalAbonado_W
			End Get
		End Property

		Public ReadOnly Property Iva() As WhereParameter 
			Get
				If _Iva_W Is Nothing Then
					_Iva_W = TearOff.Iva
				End If
				Return _Iva_W
			End Get
		End Property

		''' <summary>
		''' Nothing means no condition has been added for that column since construction or the last
		''' WhereClauseReset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Bodega_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Total_W As WhereParameter = Nothing
		Private _TotalAbonado_W As WhereParameter = Nothing
		Private _Iva_W As WhereParameter = Nothing

			''' <summary>
			''' Clears the caches and flushes the query's where list together. Clearing only the
			''' caches would leave old conditions in the query. Flushing only the query would let
			''' the cached properties hand back parameters that are no longer registered.
			''' </summary>
			Public Sub WhereClauseReset()

			_Numero_W = Nothing
				_Fecha_W = Nothing
				_Nit_W = Nothing
				_Bodega_W = Nothing
				_Valor_W = Nothing
				_Total_W = Nothing
				_TotalAbonado_W = Nothing
				_Iva_W = Nothing
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
		''' <summary>
		''' Set once in the constructor. Its Query receives every parameter added by this clause and
		''' its tear-off.
		''' </summary>
		Private _entity As BusinessEntity
	End Class	

	''' <summary>
	''' Mirrors WhereClause for aggregate parameters. Each column has one cached AggregateParameter
	''' and a tear-off that adds a new one on every read.
	''' </summary>
	Public Class AggregateClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Every property read creates an AggregateParameter for the column with a fresh
		''' SqlParameter and adds it to the entity's Query. Unlike the where version, no operand is
		''' passed.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				' Added to the query on each read, so two reads of TearOff.Numero register two
				' Numero aggregates.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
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

		Public ReadOnly Property Nit() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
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

		Public ReadOnly Property Valor() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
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

		Public ReadOnly Property TotalAbonado() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TotalAbonado, Parameters.TotalAbonado)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where		
			End Get
		End Property

		Public ReadOnly Property Iva() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Iva, Parameters.Iva)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where		
			End Get
		End Property


			''' <summary>
			''' Back reference used to reach the owning clause's private entity.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
		   		If _tearOff Is Nothing Then
		  			_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffAggregateParameter
#End Region	

		''' <summary>
		''' Adds to the query only on the first read after construction or reset, then returns the
		''' cached object.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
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

		Public ReadOnly Property Nit() As AggregateParameter 
			Get
				If _Nit_W Is Nothing Then
					_Nit_W = TearOff.Nit
				End If
				Return _Nit_W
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

		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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

		Public ReadOnly Property TotalAbonado() As AggregateParameter 
			Get
				If _TotalAbonado_W Is Nothing Then
					_TotalAbonado_W = TearOff.TotalAbonado
				End If
				Return _TotalAbonado_W
			End Get
		End Property

		Public ReadOnly Property Iva() As AggregateParameter 
			Get
				If _Iva_W Is Nothing Then
					_Iva_W = TearOff.Iva
				End If
				Return _Iva_W
			End Get
		End Property

		''' <summary>
		''' Nothing means the column has no aggregate registered through the cached path yet.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Bodega_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Total_W As AggregateParameter = Nothing
		Private _TotalAbonado_W As AggregateParameter = Nothing
		Private _Iva_W As AggregateParameter = Nothing

			''' <summary>
			''' Resets the caches and flushes the query's aggregate list in one step, for the same
			''' reason as WhereClauseReset: the two must stay in step.
			''' </summary>
			Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Bodega_W = Nothing
		_Valor_W = Nothing
		_Total_W = Nothing
		_TotalAbonado_W = Nothing
		_Iva_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

			End Sub
	
		Private _entity As BusinessEntity
	End Class	

#End Region	

	''' <summary>
	''' Only defers to the base, and is kept as an overridable point for derived classes.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
	
					

	''' <summary>
	''' Both clause references are dropped before the base flush. The next read of Where or
	''' Aggregate then builds a new clause whose caches and tear-off start empty.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	''' <summary>
	''' Passes Nothing as the parameter list, because the load-all procedure takes no arguments. The
	''' Boolean result is whatever LoadFromSql returns.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parameters As ListDictionary = Nothing
		
    	
    	' The brackets wrap the whole text, schema prefix included. A prefix such as dbo. gives
    	' [dbo.proc_PlanSepareLoadAll].
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_PlanSepareLoadAll]", parameters, CommandType.StoredProcedure)

	End Function
  
	''' <summary>
	''' Loads a single row of via the primary key
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		' The dictionary is keyed by a fresh @Numero SqlParameter, VarChar(20), and its value is
		' the caller's key string.
		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_PlanSepare.Parameters.Numero, Numero)
 
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_PlanSepareLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every Shared property returns a new SqlParameter on each read, so no instance is shared
	''' between commands or conditions. ADO.NET refuses to add one SqlParameter to a second
	''' parameter collection. The VarChar sizes are 20 for Numero and Nit and 3 for Bodega. DateTime
	''' and the four Decimal columns pass size 0 and set no precision or scale.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Nit As SqlParameter
			Get
				Return New SqlParameter("@Nit", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Bodega As SqlParameter
			Get
				Return New SqlParameter("@Bodega", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Total As SqlParameter
			Get
				Return New SqlParameter("@Total", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property TotalAbonado As SqlParameter
			Get
				Return New SqlParameter("@TotalAbonado", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Iva As SqlParameter
			Get
				Return New SqlParameter("@Iva", SqlDbType.Decimal, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Column names used as keys by the base get and set accessors, by the where and aggregate
	''' parameters, and as SourceColumn bindings for the commands.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "Numero"
		Public Const Fecha As String = "Fecha"
		Public Const Nit As String = "Nit"
		Public Const Bodega As String = "Bodega"
		Public Const Valor As String = "Valor"
		Public Const Total As String = "Total"
		Public Const TotalAbonado As String = "TotalAbonado"
		Public Const Iva As String = "Iva"

		''' <summary>
		''' Builds the lookup on the first call and reuses it afterwards. A name with no entry
		''' returns Nothing, because the Hashtable indexer yields Nothing for a missing key and
		''' CType passes it through. For example, "Iva" maps to "Iva", but "iva" gives Nothing,
		''' since the default Hashtable compares keys case-sensitively.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Numero) = _PlanSepare.PropertyNames.Numero
				ht(Fecha) = _PlanSepare.PropertyNames.Fecha
				ht(Nit) = _PlanSepare.PropertyNames.Nit
				ht(Bodega) = _PlanSepare.PropertyNames.Bodega
				ht(Valor) = _PlanSepare.PropertyNames.Valor
				ht(Total) = _PlanSepare.PropertyNames.Total
				ht(TotalAbonado) = _PlanSepare.PropertyNames.TotalAbonado
				ht(Iva) = _PlanSepare.PropertyNames.Iva

			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by all instances and filled once, on the first ToPropertyName call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
				
	End Class
	#End Region
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Fecha As String = "Fecha"
		Public Const Nit As String = "Nit"
		Public Const Bodega As String = "Bodega"
		Public Const Valor As String = "Valor"
		Public Const Total As String = "Total"
		Public Const TotalAbonado As String = "TotalAbonado"
		Public Const Iva As String = "Iva"

		''' <summary>
		''' Inverse of ColumnNames.ToPropertyName. The eight property names equal the column names,
		''' so each known entry maps to itself and any other name gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Numero) = _PlanSepare.ColumnNames.Numero
				ht(Fecha) = _PlanSepare.ColumnNames.Fecha
				ht(Nit) = _PlanSepare.ColumnNames.Nit
				ht(Bodega) = _PlanSepare.ColumnNames.Bodega
				ht(Valor) = _PlanSepare.ColumnNames.Valor
				ht(Total) = _PlanSepare.ColumnNames.Total
				ht(TotalAbonado) = _PlanSepare.ColumnNames.TotalAbonado
				ht(Iva) = _PlanSepare.ColumnNames.Iva

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
	
		''' <summary>
		''' Separate shared map from the one in ColumnNames, built lazily on the first ToColumnName
		''' call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string-form properties below, one per column, each formed by prefixing s_ to
	''' the property name.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Fecha As String = "s_Fecha"
		Public Const Nit As String = "s_Nit"
		Public Const Bodega As String = "s_Bodega"
		Public Const Valor As String = "s_Valor"
		Public Const Total As String = "s_Total"
		Public Const TotalAbonado As String = "s_TotalAbonado"
		Public Const Iva As String = "s_Iva"
	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed properties read and write the current row through the base accessors, keyed by
		''' column name rather than by property name.
		''' </summary>
		Public Overridable Property Numero As String
			Get
				Return MyBase.GetString(ColumnNames.Numero)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Numero, Value)
			End Set
		End Property

		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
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

		Public Overridable Property Bodega As String
			Get
				Return MyBase.GetString(ColumnNames.Bodega)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Bodega, Value)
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

		Public Overridable Property Total As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Total)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Total, Value)
			End Set
		End Property

		Public Overridable Property TotalAbonado As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.TotalAbonado)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.TotalAbonado, Value)
			End Set
		End Property

		Public Overridable Property Iva As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Iva)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Iva, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String form of each column. The getter returns String.Empty for a null column, otherwise
		''' the base's string rendering of the value.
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
				' VB's = treats Nothing as equal to String.Empty, so both an empty string and
				' Nothing set the column to null. Any other text is converted by the base and
				' assigned through the Overridable typed property.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					' The DateTime is rendered to text by the base accessor. The setter below
					' parses text back through SetDateTimeAsString.
					Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set(ByVal Value As String)
				' Only exactly empty text or Nothing clears Fecha. Whitespace is not empty and
				' goes to the parser.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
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
					Me.Bodega = MyBase.SetStringAsString(ColumnNames.Bodega, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Valor As String
			Get
				If Me.IsColumnNull(ColumnNames.Valor) Then
					Return String.Empty
				Else
					' Decimal columns follow the same rule. s_Valor = "" stores null, while
					' s_Valor = "0" stores zero, because "0" is not empty.
					Return MyBase.GetDecimalAsString(ColumnNames.Valor)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else
					' The converted decimal is assigned through Me.Valor, so a derived override of
					' Valor runs for string writes too.
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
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
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Total)
				Else
					' Same null-versus-convert split as s_Valor, applied to Total.
					Me.Total = MyBase.SetDecimalAsString(ColumnNames.Total, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TotalAbonado As String
			Get
				If Me.IsColumnNull(ColumnNames.TotalAbonado) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.TotalAbonado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.TotalAbonado)
				Else
					' Same pattern for TotalAbonado: empty or Nothing stores null, anything else
					' is converted and assigned through the typed property.
					Me.TotalAbonado = MyBase.SetDecimalAsString(ColumnNames.TotalAbonado, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Iva As String
			Get
				If Me.IsColumnNull(ColumnNames.Iva) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Iva)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Iva)
				Else
					' Same pattern for Iva.
					Me.Iva = MyBase.SetDecimalAsString(ColumnNames.Iva, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Created on first read and then reused, so conditions cached in it persist until FlushData
    ''' drops it or WhereClauseReset clears it.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
	
            Return _whereClause
        End Get
    End Property
	
	#End Region	

	#Region "Aggregate Clause"
    ''' <summary>
    ''' Same lazy, reused pattern as Where, ended by FlushData or AggregateClauseReset.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
	
            Return _aggregateClause
        End Get
    End Property
	
	#End Region	

	#Region "Where Members"
	
	''' <summary>
	''' Nothing until the first Where or Aggregate read. FlushData sets both back to Nothing.
	''' </summary>
	Private _whereClause as WhereClause = Nothing
	Private _aggregateClause as AggregateClause = Nothing
	
	#End Region	

	''' <summary>
	''' Insert runs the insert procedure with all eight column parameters from CreateParameters.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
    	Dim cmd As SqlCommand = New SqlCommand
    	cmd.CommandType = CommandType.StoredProcedure
    	cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_PlanSepareInsert]"
	
    	CreateParameters(cmd)
    
    	Return cmd
	
	End Function
	
	''' <summary>
	''' Update sends the same eight parameters as insert, including the key Numero, so the procedure
	''' gets every column of the row.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
    	Dim cmd As SqlCommand = New SqlCommand
    	cmd.CommandType = CommandType.StoredProcedure
    	cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_PlanSepareUpdate]"
    	
		CreateParameters(cmd)
    	
    	Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_PlanSepareDelete]"
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' Reads the row's Current version of Numero for the delete.
		p.SourceVersion = DataRowVersion.Current


		Return cmd
	
	End Function	
	
	''' <summary>
	''' Each parameter is bound by SourceColumn to the DataRow column of the same name and reads its
	''' Current version, so the row's edited values are sent. A new column needs a matching
	''' Parameters entry and a block here.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Bodega)
		p.SourceColumn = ColumnNames.Bodega
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Total)
		p.SourceColumn = ColumnNames.Total
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TotalAbonado)
		p.SourceColumn = ColumnNames.TotalAbonado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Iva)
		p.SourceColumn = ColumnNames.Iva
		p.SourceVersion = DataRowVersion.Current

	End Sub 
	
End Class
