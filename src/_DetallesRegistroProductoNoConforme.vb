' Maps the DetallesRegistroProductoNoConforme table onto a SqlClientEntity base, giving typed and
' string-form access to its nine columns. It also supplies the stored-procedure commands that
' load, insert, update and delete rows. Loading goes through LoadAll or LoadByPrimaryKey, which
' hand a procedure name and a ListDictionary of SqlParameters to LoadFromSql. Saving uses
' GetInsertCommand, GetUpdateCommand and GetDeleteCommand, whose parameters are bound to row
' columns through SourceColumn. Where and Aggregate hand out lazily built clause objects that
' register parameters on the entity's Query, and FlushData drops both. ColumnNames, PropertyNames
' and Parameters spell every column name, property name and SQL type, and the other members read
' them from there.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers work through a derived class; most members are Overridable so
''' that class can change property access or the primary-key load.
''' </summary>
Public MustInherit Class _DetallesRegistroProductoNoConforme
	Inherits SqlClientEntity

	''' <summary>
	''' Both names are set to the same table before any load or query builder runs, so reads and row
	''' mapping target one table.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "DetallesRegistroProductoNoConforme"
		Me.MappingName = "DetallesRegistroProductoNoConforme"
	End Sub
	
	#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters on the entity's Query. Each named property caches the first
    ''' WhereParameter it creates, so reading Where.Fecha twice yields one condition. TearOff skips
    ''' that cache and registers a new condition on every read, which is how two filters on the same
    ''' column are made.
    ''' </summary>
    Public Class WhereClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created once per clause and reused; it holds no per-column state, only a link back to
		''' this clause.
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
		''' Every property here has a side effect: reading it builds a WhereParameter with the Equal
		''' operand and adds it to the Query at once. Merely reading a property, for instance while
		''' inspecting it, therefore adds another filter.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					' Parameters.Id returns a new SqlParameter on each read, so this condition
					' never shares a parameter object with another condition or command.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
					' The condition is registered before it is returned, so the caller sets its
					' Value on an object the Query already holds.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Persona() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Persona, Parameters.Persona, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Proceso() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Proceso, Parameters.Proceso, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Cantidad() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Disposicion() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Disposicion, Parameters.Disposicion, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Observaciones() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Observaciones, Parameters.Observaciones, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Gives access to the owning clause's private _entity, which a nested type is allowed
			''' to read.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' On the first read this calls TearOff.Id, which adds the condition to the Query. Later
		''' reads return that same object without adding another, until WhereClauseReset clears
		''' _Id_W.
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

		''' <summary>
		''' Same caching as Id. To compare Fecha against two values, take one condition through this
		''' property and the second through TearOff.Fecha, since this property would hand back the
		''' first again.
		''' </summary>
		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Persona() As WhereParameter 
			Get
				If _Persona_W Is Nothing Then
					_Persona_W = TearOff.Persona
				End If
				Return _Persona_W
			End Get
		End Property

		Public ReadOnly Property Proceso() As WhereParameter 
			Get
				If _Proceso_W Is Nothing Then
					_Proceso_W = TearOff.Proceso
				End If
				Return _Proceso_W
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

		Public ReadOnly Property Cantidad() As WhereParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
			End Get
		End Property

		Public ReadOnly Property Disposicion() As WhereParameter 
			Get
				If _Disposicion_W Is Nothing Then
					_Disposicion_W = TearOff.Disposicion
				End If
				Return _Disposicion_W
			End Get
		End Property

		Public ReadOnly Property Observaciones() As WhereParameter 
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column. Nothing means no condition for that column has been made
		''' through its named property since the last reset.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Persona_W As WhereParameter = Nothing
		Private _Proceso_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Cantidad_W As WhereParameter = Nothing
		Private _Disposicion_W As WhereParameter = Nothing
		Private _Observaciones_W As WhereParameter = Nothing
	
		''' <summary>
		''' Clearing the cache and flushing the Query must happen together. Flushing alone would
		''' leave these fields pointing at parameters the Query no longer holds, so the next named
		''' read would return a stale object and add nothing.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Persona_W = Nothing
		_Proceso_W = Nothing
		_Descripcion_W = Nothing
		_Cantidad_W = Nothing
		_Disposicion_W = Nothing
		_Observaciones_W = Nothing
				' Removes every where parameter from the Query, including ones added through
				' TearOff, which this clause never cached.
				Me._entity.Query.FlushWhereParameters()
	
		End Sub
	
		''' <summary>
		''' The entity passed in by Where; its Query is the shared target of every condition built
		''' here.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class	

	''' <summary>
	''' Created on first read and kept in _whereClause until FlushData sets it back to Nothing, so
	''' all filters for one query go through one clause and its caches.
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
	''' Same lazy pattern as Where; the clause lives until FlushData clears _aggregateClause.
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
	''' Both caches start as Nothing and are set back to Nothing by FlushData.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
	Private _aggregateClause As AggregateClause = Nothing	
	#End Region	

	#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates. Named properties cache one AggregateParameter per
    ''' column, TearOff adds a new one per read, and AggregateClauseReset clears both the cache and
    ''' the Query's aggregate list.
    ''' </summary>
    Public Class AggregateClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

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
		''' Reading any property creates an AggregateParameter from the column name and a fresh
		''' SqlParameter, with no operand argument. It registers the parameter through
		''' AddAggregateParameter before returning it, so each read adds one more aggregate to the
		''' query.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		
		Public ReadOnly Property Id() As AggregateParameter
			Get
				' The local is named where but holds an aggregate; it pairs the column name with
				' that column's SQL type the same way filters do.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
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

		Public ReadOnly Property Fecha() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Persona() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Persona, Parameters.Persona)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Proceso() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Proceso, Parameters.Proceso)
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

		Public ReadOnly Property Cantidad() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad, Parameters.Cantidad)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Disposicion() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Disposicion, Parameters.Disposicion)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Observaciones() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Observaciones, Parameters.Observaciones)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' The first read adds the aggregate through TearOff and caches it. Later reads return the
		''' cached object until AggregateClauseReset.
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

		Public ReadOnly Property Fecha() As AggregateParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Persona() As AggregateParameter 
			Get
				If _Persona_W Is Nothing Then
					_Persona_W = TearOff.Persona
				End If
				Return _Persona_W
			End Get
		End Property

		Public ReadOnly Property Proceso() As AggregateParameter 
			Get
				If _Proceso_W Is Nothing Then
					_Proceso_W = TearOff.Proceso
				End If
				Return _Proceso_W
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

		Public ReadOnly Property Cantidad() As AggregateParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
			End Get
		End Property

		Public ReadOnly Property Disposicion() As AggregateParameter 
			Get
				If _Disposicion_W Is Nothing Then
					_Disposicion_W = TearOff.Disposicion
				End If
				Return _Disposicion_W
			End Get
		End Property

		Public ReadOnly Property Observaciones() As AggregateParameter 
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column; Nothing means no aggregate for that column has been made
		''' through its named property since the last reset.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Persona_W As AggregateParameter = Nothing
		Private _Proceso_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Cantidad_W As AggregateParameter = Nothing
		Private _Disposicion_W As AggregateParameter = Nothing
		Private _Observaciones_W As AggregateParameter = Nothing
	
		''' <summary>
		''' As with WhereClauseReset, the cache and the Query's list are cleared together so a later
		''' named read creates and registers a new aggregate instead of returning one the Query has
		''' dropped.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Persona_W = Nothing
		_Proceso_W = Nothing
		_Descripcion_W = Nothing
		_Cantidad_W = Nothing
		_Disposicion_W = Nothing
		_Observaciones_W = Nothing
				' Also removes aggregates added through TearOff, which this clause never cached.
				Me._entity.Query.FlushAggregateParameters()
	
		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	
	#End Region	

#Region "Properties"
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' The clause objects are dropped before the base flush. The next Where or Aggregate read then
	''' builds a new clause with empty caches instead of returning parameters cached against the
	''' earlier query state.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Takes no arguments, so the parameter list is Nothing rather than an empty dictionary. The
	''' SchemaStoredProcedure prefix is placed inside the brackets with the procedure name, and the
	''' Boolean result is whatever LoadFromSql returns.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim paramList As ListDictionary = nothing
		
	
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesRegistroProductoNoConformeLoadAll]", paramList, CommandType.StoredProcedure)

	End Function

	''' <summary>
	''' Overridable so a derived class can change how a single row is fetched.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		Dim paramList As ListDictionary = New ListDictionary()
		' The dictionary key is a fresh SqlParameter named @Id of type Int, and the value is the
		' key to look up; LoadByPrimaryKey(42) sends @Id = 42 to the LoadByPrimaryKey procedure.
		paramList.Add(_DetallesRegistroProductoNoConforme.Parameters.Id, Id)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesRegistroProductoNoConformeLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)
	End Function

	#End Region	
	
	#Region "Columns Struct"
	
    ''' <summary>
    ''' Database column names. These strings key every GetX/SetX call and every SourceColumn
    ''' binding, so renaming a column means changing it here.
    ''' </summary>
    Public Class ColumnNames
        Public Const [Id] As String = "Id"
        Public Const [Consecutivo] As String = "Consecutivo"
        Public Const [Fecha] As String = "Fecha"
        Public Const [Persona] As String = "Persona"
        Public Const [Proceso] As String = "Proceso"
        Public Const [Descripcion] As String = "Descripcion"
        Public Const [Cantidad] As String = "Cantidad"
        Public Const [Disposicion] As String = "Disposicion"
        Public Const [Observaciones] As String = "Observaciones"

        ''' <summary>
        ''' Shared by all instances and built on the first ToPropertyName call.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing

        ''' <summary>
        ''' Returns the property name for a column name. Keys use the default Hashtable comparison,
        ''' so lookups are case-sensitive. Column and property names are identical here, so
        ''' ToPropertyName("Fecha") returns "Fecha".
        ''' </summary>
        Public Shared Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
                ht(Id) = _DetallesRegistroProductoNoConforme.PropertyNames.Id
                ht(Consecutivo) = _DetallesRegistroProductoNoConforme.PropertyNames.Consecutivo
                ht(Fecha) = _DetallesRegistroProductoNoConforme.PropertyNames.Fecha
                ht(Persona) = _DetallesRegistroProductoNoConforme.PropertyNames.Persona
                ht(Proceso) = _DetallesRegistroProductoNoConforme.PropertyNames.Proceso
                ht(Descripcion) = _DetallesRegistroProductoNoConforme.PropertyNames.Descripcion
                ht(Cantidad) = _DetallesRegistroProductoNoConforme.PropertyNames.Cantidad
                ht(Disposicion) = _DetallesRegistroProductoNoConforme.PropertyNames.Disposicion
                ht(Observaciones) = _DetallesRegistroProductoNoConforme.PropertyNames.Observaciones

            End If

            ' A name that is not one of the nine columns makes the Hashtable indexer return
            ' Nothing, which CType passes through as a Nothing string instead of raising an error.
            Return CType(ht(columnName), String)

        End Function

    End Class	
	
	''' <summary>
	''' Names of the typed properties below; ToColumnName is the inverse of
	''' ColumnNames.ToPropertyName and keeps its own lazily built table.
	''' </summary>
	Public Class PropertyNames
		Public Const [Id] As String = "Id"
		Public Const [Consecutivo] As String = "Consecutivo"
		Public Const [Fecha] As String = "Fecha"
		Public Const [Persona] As String = "Persona"
		Public Const [Proceso] As String = "Proceso"
		Public Const [Descripcion] As String = "Descripcion"
		Public Const [Cantidad] As String = "Cantidad"
		Public Const [Disposicion] As String = "Disposicion"
		Public Const [Observaciones] As String = "Observaciones"

        Shared Private ht As Hashtable = Nothing

        Public Shared Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = New Hashtable
                ht(Id) = _DetallesRegistroProductoNoConforme.ColumnNames.Id
                ht(Consecutivo) = _DetallesRegistroProductoNoConforme.ColumnNames.Consecutivo
                ht(Fecha) = _DetallesRegistroProductoNoConforme.ColumnNames.Fecha
                ht(Persona) = _DetallesRegistroProductoNoConforme.ColumnNames.Persona
                ht(Proceso) = _DetallesRegistroProductoNoConforme.ColumnNames.Proceso
                ht(Descripcion) = _DetallesRegistroProductoNoConforme.ColumnNames.Descripcion
                ht(Cantidad) = _DetallesRegistroProductoNoConforme.ColumnNames.Cantidad
                ht(Disposicion) = _DetallesRegistroProductoNoConforme.ColumnNames.Disposicion
                ht(Observaciones) = _DetallesRegistroProductoNoConforme.ColumnNames.Observaciones

            End If

            ' Same rules as ToPropertyName: case-sensitive, and Nothing for an unknown name, so
            ' ToColumnName("fecha") returns Nothing.
            Return CType(ht(propertyName), String)

        End Function

    End Class
	
	''' <summary>
	''' Names of the s_ string-form properties, for code that reaches a member by name; there is no
	''' lookup table, only the constants.
	''' </summary>
	Public Class StringPropertyNames
		Public Const [Id] As String = "s_Id"
		Public Const [Consecutivo] As String = "s_Consecutivo"
		Public Const [Fecha] As String = "s_Fecha"
		Public Const [Persona] As String = "s_Persona"
		Public Const [Proceso] As String = "s_Proceso"
		Public Const [Descripcion] As String = "s_Descripcion"
		Public Const [Cantidad] As String = "s_Cantidad"
		Public Const [Disposicion] As String = "s_Disposicion"
		Public Const [Observaciones] As String = "s_Observaciones"
	End Class
	#End Region		
	
	#Region "Properties" 
	
		Public Overridable Property Id As Integer
			Get
				Return Me.GetInteger(ColumnNames.Id)
			End Get
			Set
				Me.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Consecutivo As Integer
			Get
				Return Me.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set
				Me.SetInteger(ColumnNames.Consecutivo, Value)
			End Set
		End Property

		''' <summary>
		''' Stored through the DateTime helpers and sent as SqlDbType.DateTime.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
				Return Me.GetDateTime(ColumnNames.Fecha)
			End Get
			Set
				Me.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Persona As String
			Get
				Return Me.GetString(ColumnNames.Persona)
			End Get
			Set
				Me.SetString(ColumnNames.Persona, Value)
			End Set
		End Property

		Public Overridable Property Proceso As String
			Get
				Return Me.GetString(ColumnNames.Proceso)
			End Get
			Set
				Me.SetString(ColumnNames.Proceso, Value)
			End Set
		End Property

		Public Overridable Property Descripcion As String
			Get
				Return Me.GetString(ColumnNames.Descripcion)
			End Get
			Set
				Me.SetString(ColumnNames.Descripcion, Value)
			End Set
		End Property

		''' <summary>
		''' Stored through the Decimal helpers and sent as SqlDbType.Decimal.
		''' </summary>
		Public Overridable Property Cantidad As Decimal
			Get
				Return Me.GetDecimal(ColumnNames.Cantidad)
			End Get
			Set
				Me.SetDecimal(ColumnNames.Cantidad, Value)
			End Set
		End Property

		Public Overridable Property Disposicion As String
			Get
				Return Me.GetString(ColumnNames.Disposicion)
			End Get
			Set
				Me.SetString(ColumnNames.Disposicion, Value)
			End Set
		End Property

		Public Overridable Property Observaciones As String
			Get
				Return Me.GetString(ColumnNames.Observaciones)
			End Get
			Set
				Me.SetString(ColumnNames.Observaciones, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 


		''' <summary>
		''' String-form properties treat a null column and an empty string as one value. The getter
		''' returns String.Empty for null, and the setter stores null for String.Empty. A Nothing
		''' string also compares equal to String.Empty in VB, so assigning Nothing nulls the column
		''' as well.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return Me.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' Non-empty input goes through SetIntegerAsString, and its result is then
					' assigned through the typed Id property, so a derived override of Id also
					' sees this write.
					Me.Id = Me.SetIntegerAsString(ColumnNames.Id, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Consecutivo As String
			Get
				If Me.IsColumnNull(ColumnNames.Consecutivo) Then
					Return String.Empty
				Else
					Return Me.GetIntegerAsString(ColumnNames.Consecutivo)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else
					Me.Consecutivo = Me.SetIntegerAsString(ColumnNames.Consecutivo, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null rule as s_Id, with text converted through the DateTime string helpers.
		''' </summary>
		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					Return Me.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = Me.SetDateTimeAsString(ColumnNames.Fecha, value)
				End If
			End Set
		End Property

		''' <summary>
		''' For text columns the round trip loses the empty string. Assigning "" stores null, and
		''' reading null back yields "" again, so an empty value never reaches the table as an empty
		''' string.
		''' </summary>
		Public Overridable Property s_Persona As String
			Get
				If Me.IsColumnNull(ColumnNames.Persona) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Persona)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Persona)
				Else
					Me.Persona = Me.SetStringAsString(ColumnNames.Persona, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Proceso As String
			Get
				If Me.IsColumnNull(ColumnNames.Proceso) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Proceso)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Proceso)
				Else
					Me.Proceso = Me.SetStringAsString(ColumnNames.Proceso, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Descripcion As String
			Get
				If Me.IsColumnNull(ColumnNames.Descripcion) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Descripcion)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Descripcion)
				Else
					Me.Descripcion = Me.SetStringAsString(ColumnNames.Descripcion, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null rule as s_Id, with text converted through the Decimal string helpers.
		''' </summary>
		Public Overridable Property s_Cantidad As String
			Get
				If Me.IsColumnNull(ColumnNames.Cantidad) Then
					Return String.Empty
				Else
					Return Me.GetDecimalAsString(ColumnNames.Cantidad)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cantidad)
				Else
					Me.Cantidad = Me.SetDecimalAsString(ColumnNames.Cantidad, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Disposicion As String
			Get
				If Me.IsColumnNull(ColumnNames.Disposicion) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Disposicion)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Disposicion)
				Else
					Me.Disposicion = Me.SetStringAsString(ColumnNames.Disposicion, value)
				End If
			End Set
		End Property

		Public Overridable Property s_Observaciones As String
			Get
				If Me.IsColumnNull(ColumnNames.Observaciones) Then
					Return String.Empty
				Else
					Return Me.GetStringAsString(ColumnNames.Observaciones)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Observaciones)
				Else
					Me.Observaciones = Me.SetStringAsString(ColumnNames.Observaciones, value)
				End If
			End Set
		End Property


	#End Region  	
	
	#Region "Parameters"
	''' <summary>
	''' Protected, so only this class and derived ones use it. Each property returns a new
	''' SqlParameter on every read, because ADO.NET lets a parameter belong to only one
	''' SqlParameterCollection; a shared instance would fail when added to a second command or
	''' query.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Fixed-size types (Int, DateTime, Decimal) are given size 0, while the VarChar
				' parameters carry their column length.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Persona As SqlParameter
			Get
				' These sizes must agree with the procedures' declarations: Persona allows 20
				' characters, Proceso 255, and Descripcion, Disposicion and Observaciones 4000
				' each.
				Return New SqlParameter("@Persona", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Proceso As SqlParameter
			Get
				Return New SqlParameter("@Proceso", SqlDbType.VarChar, 255)
			End Get
		End Property

		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property Cantidad As SqlParameter
			Get
				Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Disposicion As SqlParameter
			Get
				Return New SqlParameter("@Disposicion", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property Observaciones As SqlParameter
			Get
				Return New SqlParameter("@Observaciones", SqlDbType.VarChar, 4000)
			End Get
		End Property


	End Class
	#End Region	
	
	#Region "SqlClientEntity Methods"	
	
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesRegistroProductoNoConformeInsert]"
	
		' Must run before the lookup below, which finds @Id only among the parameters this call
		' has added.
		CreateParameters(cmd)
    
		Dim p As SqlParameter
		' Parameters.Id is read here only for its name, @Id; the object returned is the one
		' CreateParameters added to this command.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		' As an output parameter, @Id sends no value in, and its SourceColumn ties the value the
		' procedure sets to the Id column.
		p.Direction = ParameterDirection.Output
    
		Return cmd
   
	End Function 
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
		
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesRegistroProductoNoConformeUpdate]"
	
		CreateParameters(cmd)
	
		Return cmd
	
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesRegistroProductoNoConformeDelete]"
	
		Dim p As SqlParameter
		' Adds a fresh @Id parameter, not one shared with the insert or update command, for the
		' reason given on Parameters.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

	
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Shared by insert and update so both send the same nine parameters in the same order. Each
	''' parameter is bound to its column and the row's Current value, so the procedures must declare
	''' matching @ names.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Persona)
		p.SourceColumn = ColumnNames.Persona
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Proceso)
		p.SourceColumn = ColumnNames.Proceso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cantidad)
		p.SourceColumn = ColumnNames.Cantidad
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Disposicion)
		p.SourceColumn = ColumnNames.Disposicion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Observaciones)
		p.SourceColumn = ColumnNames.Observaciones
		p.SourceVersion = DataRowVersion.Current


	
	End Sub	
	
	#End Region	
	

End Class
