' Maps the MovimientosContables table onto an entity built on the dOOdads SqlClientEntity base.
' Typed and string properties read and write row values by column name. The nested Parameters,
' ColumnNames and PropertyNames classes give each of the ten columns one SqlParameter, one column
' name and one property name. Filters and aggregates go through the lazily created Where and
' Aggregate clauses, whose per-column properties register a parameter with the entity's Query and
' return it for the caller to fill in. Loading uses stored procedures named from
' SchemaStoredProcedure plus a fixed procedure name. Saving uses insert, update and delete
' commands whose parameters are bound to row columns, and the insert can return the new id.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Cannot be created directly because it is MustInherit; a derived class supplies the concrete
''' entity, and the Overridable members below let that class change property behaviour.
''' </summary>
Public MustInherit Class _MovimientosContables
    Inherits SqlClientEntity

	''' <summary>
	''' Runs before any clause or load call, so every query built from this instance starts with
	''' both names already set to the table name.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "MovimientosContables"
		Me.MappingName = "MovimientosContables"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds the owning entity and a cache of one WhereParameter per column, so the same condition
    ''' object is handed out on repeated reads until WhereClauseReset clears it.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created on first use and kept for the life of the clause; WhereClauseReset does not
        ''' clear it, so the same tear-off object is reused after a reset.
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
        ''' Unlike the cached properties of WhereClause, every read of a property here builds a new
        ''' WhereParameter and adds it to the Query. Reading Debito twice therefore adds two
        ''' conditions on debito, which is how a caller puts more than one condition on one column,
        ''' for example a lower and an upper bound.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
            Public ReadOnly Property Id() As WhereParameter
                Get
                    ' Each condition gets its own SqlParameter, because Parameters.Id returns a
                    ' new instance on every read, so two conditions on the same column never share
                    ' a parameter object.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
                    ' The condition is registered as a side effect of reading the property, so a
                    ' read whose result is discarded still adds a condition to the query.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Numero() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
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

            Public ReadOnly Property Cuentacontable() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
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

            Public ReadOnly Property Debito() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Debito, Parameters.Debito)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Credito() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Credito, Parameters.Credito)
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

            Public ReadOnly Property Ccostos() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NIT() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NIT, Parameters.NIT)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back-reference used to reach the private _entity of the owning clause, which a
            ''' nested class is allowed to read.
            ''' </summary>
            Private _clause as WhereClause
        End Class
        #End Region	

        ''' <summary>
        ''' On the first read this calls TearOff.Id, which registers the condition. Later reads
        ''' return the cached object without adding it again, so settings made through this property
        ''' apply to a single condition until WhereClauseReset.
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

        Public ReadOnly Property Debito() As WhereParameter 
            Get
                If _Debito_W Is Nothing Then
                    _Debito_W = TearOff.Debito
                End If
                Return _Debito_W
            End Get
        End Property

        Public ReadOnly Property Credito() As WhereParameter 
            Get
                If _Credito_W Is Nothing Then
                    _Credito_W = TearOff.Credito
                End If
                Return _Credito_W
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
        ''' Nothing here means the column has no cached condition since the clause was created or
        ''' last reset; any other value is a parameter already added to the Query.
        ''' </summary>
        Private _Id_W As WhereParameter = Nothing
        Private _Numero_W As WhereParameter = Nothing
        Private _Anulado_W As WhereParameter = Nothing
        Private _Cuentacontable_W As WhereParameter = Nothing
        Private _Descripcion_W As WhereParameter = Nothing
        Private _Debito_W As WhereParameter = Nothing
        Private _Credito_W As WhereParameter = Nothing
        Private _Naturaleza_W As WhereParameter = Nothing
        Private _Ccostos_W As WhereParameter = Nothing
        Private _NIT_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears the cache and the Query together. Flushing only the Query would leave cached
        ''' parameters that are no longer registered, so the next read would return an object that
        ''' affects nothing. Clearing only the cache would leave the old conditions active in the
        ''' Query.
        ''' </summary>
        Public Sub WhereClauseReset()

        _Id_W = Nothing
        _Numero_W = Nothing
        _Anulado_W = Nothing
        _Cuentacontable_W = Nothing
        _Descripcion_W = Nothing
        _Debito_W = Nothing
        _Credito_W = Nothing
        _Naturaleza_W = Nothing
        _Ccostos_W = Nothing
        _NIT_W = Nothing
            ' Runs after the cache is cleared, so the next property read registers a fresh
            ' condition with the now empty where list.
            Me._entity.Query.FlushWhereParameters()

        End Sub
    
        ''' <summary>
        ''' Typed as BusinessEntity, so the clause only depends on the base class's Query and not on
        ''' this table's members.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
    End Class	

    ''' <summary>
    ''' Builds the clause on first access, passing this entity so registered conditions land in this
    ''' instance's Query. FlushData sets the field back to Nothing, so a later access starts with an
    ''' empty cache.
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
    ''' Same structure as WhereClause, but it registers AggregateParameter objects through
    ''' AddAggregateParameter and has its own separate cache.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Lazily created once per clause and not cleared by AggregateClauseReset.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffAggregateParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

#Region "AggregateParameter TearOffs"
        ''' <summary>
        ''' Each read creates and registers a new AggregateParameter, so repeated reads of one
        ''' column add repeated aggregate entries, for example two different aggregates over debito.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
    
            Public ReadOnly Property Id() As AggregateParameter
                Get
                    ' The local is named where, but it holds an AggregateParameter. It pairs the
                    ' column name with a freshly created SqlParameter, in the same way as the
                    ' where tear-off.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
                    ' Registration happens on read, so reading the property is enough to add the
                    ' aggregate to the query.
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

            Public ReadOnly Property Debito() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Debito, Parameters.Debito)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Credito() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Credito, Parameters.Credito)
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
            ''' Back-reference to the owning AggregateClause, used to reach its entity's Query.
            ''' </summary>
            Private _clause as AggregateClause
        End Class
#End Region	
        
        ''' <summary>
        ''' Caches the aggregate parameter from the first read, so it is registered only once until
        ''' AggregateClauseReset, no matter how often the property is read.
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

        Public ReadOnly Property Debito() As AggregateParameter
            Get
                If _Debito_W Is Nothing Then
                    _Debito_W = TearOff.Debito
                End If
                Return _Debito_W
            End Get
        End Property

        Public ReadOnly Property Credito() As AggregateParameter
            Get
                If _Credito_W Is Nothing Then
                    _Credito_W = TearOff.Credito
                End If
                Return _Credito_W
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

        ''' <summary>
        ''' Nothing means no cached aggregate for that column since creation or the last reset.
        ''' </summary>
        Private _Id_W As AggregateParameter = Nothing
        Private _Numero_W As AggregateParameter = Nothing
        Private _Anulado_W As AggregateParameter = Nothing
        Private _Cuentacontable_W As AggregateParameter = Nothing
        Private _Descripcion_W As AggregateParameter = Nothing
        Private _Debito_W As AggregateParameter = Nothing
        Private _Credito_W As AggregateParameter = Nothing
        Private _Naturaleza_W As AggregateParameter = Nothing
        Private _Ccostos_W As AggregateParameter = Nothing
        Private _NIT_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cache and then flushes the Query's aggregate parameters, keeping the two in
        ''' step in the same way WhereClauseReset does for conditions.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _Id_W = Nothing
        _Numero_W = Nothing
        _Anulado_W = Nothing
        _Cuentacontable_W = Nothing
        _Descripcion_W = Nothing
        _Debito_W = Nothing
        _Credito_W = Nothing
        _Naturaleza_W = Nothing
        _Ccostos_W = Nothing
        _NIT_W = Nothing
            ' Must follow the cache clearing so no cached parameter refers to an aggregate that
            ' has just been removed from the Query.
            Me._entity.Query.FlushAggregateParameters()

        End Sub
    
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
    End Class	

    ''' <summary>
    ''' Created lazily with this entity as owner; FlushData discards it along with its cache.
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
    ''' Nothing until Aggregate is first read, and again after FlushData.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Adds no column defaults of its own; a new row gets only what the base AddNew sets, so a
	''' derived class overriding this is where defaults would go.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Drops both clause objects before the base flush, so the next Where or Aggregate read builds
	''' new clauses with empty caches and no cached parameter outlives the flushed data.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Calls the load-all procedure with no parameters, passing Nothing as the parameter list, and
	''' returns the Boolean produced by the base LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parms As ListDictionary = Nothing		
		' The procedure name is the SchemaStoredProcedure prefix joined to a fixed name and
		' wrapped in square brackets.
		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_MovimientosContablesLoadAll]", parms, CommandType.StoredProcedure)
	
	End Function

	''' <summary>
	''' Overridable so a derived class can change how a single row is fetched. The key is passed as
	''' the only procedure parameter.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		Dim parms As ListDictionary = New ListDictionary()
		' The dictionary key is a new "@Id" SqlParameter from Parameters.Id, and the integer
		' argument is its value.
		parms.Add(_MovimientosContables.Parameters.Id, Id)

		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_MovimientosContablesLoadByPrimaryKey]", parms, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property builds a new SqlParameter on each read, so commands and conditions never
	''' share one instance. Names carry the "@" prefix that the stored procedures receive. Sizes are
	''' set for the character columns, and 0 is used for the Int and Decimal columns.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Int parameter with size 0; the same parameter serves as the output key on insert
				' and the sole key on delete.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' Char of length 12.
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
				' VarChar up to 20 characters; Ccostos uses the same size.
				Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property Debito As SqlParameter
			Get
				' Decimal with size 0. No precision or scale is set here, and Credito is declared
				' the same way.
				Return New SqlParameter("@Debito", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Credito As SqlParameter
			Get
				Return New SqlParameter("@Credito", SqlDbType.Decimal, 0)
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
				' Char of length 20, unlike the VarChar columns of the same size.
				Return New SqlParameter("@NIT", SqlDbType.Char, 20)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Holds the database column names used as keys by the typed properties, as SourceColumn on
	''' command parameters and by the where and aggregate parameters. All are lower case except NIT.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "id"
		Public Const Numero As String = "numero"
		Public Const Anulado As String = "anulado"
		Public Const Cuentacontable As String = "cuentacontable"
		Public Const Descripcion As String = "descripcion"
		Public Const Debito As String = "debito"
		Public Const Credito As String = "credito"
		Public Const Naturaleza As String = "naturaleza"
		Public Const Ccostos As String = "ccostos"
		''' <summary>
		''' The only column whose name matches its property name exactly. For example "id" differs
		''' from the property name "Id" only by case.
		''' </summary>
		Public Const NIT As String = "NIT"

		''' <summary>
		''' Translates a column name into a property name using a table built on the first call.
		''' Lookup is case-sensitive: ToPropertyName("id") returns "Id", but ToPropertyName("Id")
		''' finds no entry and CStr of the missing value yields Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled once and then shared by every instance, because ht is a Shared
			' field.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _MovimientosContables.PropertyNames.Id
				ht(Numero) = _MovimientosContables.PropertyNames.Numero
				ht(Anulado) = _MovimientosContables.PropertyNames.Anulado
				ht(Cuentacontable) = _MovimientosContables.PropertyNames.Cuentacontable
				ht(Descripcion) = _MovimientosContables.PropertyNames.Descripcion
				ht(Debito) = _MovimientosContables.PropertyNames.Debito
				ht(Credito) = _MovimientosContables.PropertyNames.Credito
				ht(Naturaleza) = _MovimientosContables.PropertyNames.Naturaleza
				ht(Ccostos) = _MovimientosContables.PropertyNames.Ccostos
				ht(NIT) = _MovimientosContables.PropertyNames.NIT

			End If
			
			' The Hashtable returns Nothing for an unknown key, so callers get Nothing rather than
			' an exception for names that are not columns of this table.
			Return CStr(ht(columnName))
			
		End Function
		
		''' <summary>
		''' Separate from the table in PropertyNames, so each direction of the mapping is built
		''' independently on its own first call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Holds the names of the typed properties, plus the reverse map from property name to column
	''' name.
	''' </summary>
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Numero As String = "Numero"
		Public Const Anulado As String = "Anulado"
		Public Const Cuentacontable As String = "Cuentacontable"
		Public Const Descripcion As String = "Descripcion"
		Public Const Debito As String = "Debito"
		Public Const Credito As String = "Credito"
		Public Const Naturaleza As String = "Naturaleza"
		Public Const Ccostos As String = "Ccostos"
		Public Const NIT As String = "NIT"

		''' <summary>
		''' Example: ToColumnName("Debito") returns "debito". A name such as "debito" or "s_Debito"
		''' is not a key, so the result is Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _MovimientosContables.ColumnNames.Id
				ht(Numero) = _MovimientosContables.ColumnNames.Numero
				ht(Anulado) = _MovimientosContables.ColumnNames.Anulado
				ht(Cuentacontable) = _MovimientosContables.ColumnNames.Cuentacontable
				ht(Descripcion) = _MovimientosContables.ColumnNames.Descripcion
				ht(Debito) = _MovimientosContables.ColumnNames.Debito
				ht(Credito) = _MovimientosContables.ColumnNames.Credito
				ht(Naturaleza) = _MovimientosContables.ColumnNames.Naturaleza
				ht(Ccostos) = _MovimientosContables.ColumnNames.Ccostos
				ht(NIT) = _MovimientosContables.ColumnNames.NIT

			End If
			
			Return CStr(ht(propertyName))
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region		

	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, formed by prefixing each property name with "s_". They
	''' are useful where a string-valued property has to be named for binding.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Numero As String = "s_Numero"
		Public Const Anulado As String = "s_Anulado"
		Public Const Cuentacontable As String = "s_Cuentacontable"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Debito As String = "s_Debito"
		Public Const Credito As String = "s_Credito"
		Public Const Naturaleza As String = "s_Naturaleza"
		Public Const Ccostos As String = "s_Ccostos"
		Public Const NIT As String = "s_NIT"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed properties pass the column name, not the property name, to the base getters and
		''' setters, so renaming a column only means changing ColumnNames.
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

		''' <summary>
		''' Values are read and written as Decimal through the base helpers; the SqlParameter for
		''' this column sets no precision.
		''' </summary>
		Public Overridable Property Debito As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Debito)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Debito, Value)
			End Set
		End Property

		Public Overridable Property Credito As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Credito)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Credito, Value)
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
		''' Reports a null column as an empty string instead of calling the typed getter. The setter
		''' does the reverse and turns an empty string into a database null.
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
				' VB string equality treats Nothing as equal to String.Empty, so assigning either
				' one sets the column to null. Whitespace-only text is not treated as empty and
				' goes on to the conversion.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' The text is converted by SetIntegerAsString, and its result is then written
					' through the Id property. Because Id is Overridable, a derived class's setter
					' also runs for string assignments.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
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
					' Applies the same pattern to a string column: empty or Nothing becomes null,
					' and any other text is passed through the base helper and then the Numero
					' property.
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
				If String.Empty = value Then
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
				If String.Empty = value Then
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Descripcion)
				Else
					Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Debito As String
			Get
				If Me.IsColumnNull(ColumnNames.Debito) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Debito)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Debito)
				Else
					' Decimal conversion of the text is done by the base helper, and its result
					' goes through the Overridable Debito setter.
					Me.Debito = MyBase.SetDecimalAsString(ColumnNames.Debito, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Credito As String
			Get
				If Me.IsColumnNull(ColumnNames.Credito) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Credito)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Credito)
				Else
					Me.Credito = MyBase.SetDecimalAsString(ColumnNames.Credito, Value)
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
					' The integer text is converted and stored through the Naturaleza property, so
					' an override of that property also sees string assignments.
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
				If String.Empty = value Then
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NIT)
				Else
					' The last string property. Like all the others, it treats an empty string and
					' Nothing alike as a request to store null.
					Me.NIT = MyBase.SetStringAsString(ColumnNames.NIT, Value)
				End If
			End Set
		End Property


	#End Region  

	Protected Overrides Function GetInsertCommand() As IDbCommand
	
	    Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_MovimientosContablesInsert]"
		' Must run before the lookup below, because the lookup finds @Id by name in the collection
		' this call fills.
		Me.CreateParameters(cmd)
		
		Dim p As SqlParameter
		' A new Parameters.Id instance is used only for its name "@Id"; the parameter actually
		' changed is the one already in the command.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output
		Return cmd
	
	End Function
	
	''' <summary>
	''' Sends all ten columns, including id, as inputs taken from each row's current values.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_MovimientosContablesUpdate]"
		Me.CreateParameters(cmd)		
		Return cmd
	
	End Function
	
	''' <summary>
	''' Sends only the key, because the delete procedure needs nothing else to find the row.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_MovimientosContablesDelete]"

		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		' The literal "id" is the same value as ColumnNames.Id used by the other commands.
		p.SourceColumn = "id"
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function
	
	''' <summary>
	''' Adds one parameter per column, in the same order as the columns are declared. Each is bound
	''' to its column through SourceColumn with the Current row version, so values are read from
	''' each row when the command runs. The "@" names must match the parameters of the insert and
	''' update procedures.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Added as an input here; GetInsertCommand later switches this parameter to output, and
		' GetUpdateCommand leaves it as an input to identify the row.
		p = cmd.Parameters.Add(Parameters.Id)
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

		p = cmd.Parameters.Add(Parameters.Debito)
		p.SourceColumn = ColumnNames.Debito
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Credito)
		p.SourceColumn = ColumnNames.Credito
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Naturaleza)
		p.SourceColumn = ColumnNames.Naturaleza
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ccostos)
		p.SourceColumn = ColumnNames.Ccostos
		p.SourceVersion = DataRowVersion.Current

		' The final parameter. NIT is the only upper-case SourceColumn, so the row's column name
		' has to match it exactly.
		p = cmd.Parameters.Add(Parameters.NIT)
		p.SourceColumn = ColumnNames.NIT
		p.SourceVersion = DataRowVersion.Current

	End Sub	
	
End Class
