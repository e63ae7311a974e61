' Maps the CaracteristicasCable table onto a dOOdads SqlClientEntity. Typed and string-form
' properties read and write the current row by column name. Stored procedures load, insert, update
' and delete rows; each procedure name is SchemaStoredProcedure followed by a fixed suffix. Where
' and Aggregate hand out clause objects that add WhereParameter and AggregateParameter entries to
' the entity's Query: the per-column properties cache the first entry they create, while the
' TearOff properties add a new entry on every read. Every command and clause entry takes its
' SqlParameter from Parameters and its column key from ColumnNames. The two Reset methods drop
' cached entries and flush them from the Query, and FlushData drops both clause objects so they
' are rebuilt on next use.
Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' MustInherit, so callers create a derived class; the Overridable typed properties, string
''' properties and LoadByPrimaryKey are the points where that class can change behavior.
''' </summary>
Public MustInherit Class _CaracteristicasCable
    Inherits SqlClientEntity

#Region "Where Clause"
#Region "WhereClause"

    ''' <summary>
    ''' Builds filter conditions for the owning entity. Each new WhereParameter goes straight into
    ''' the entity's Query when its property is first read, before the caller sets any operator or
    ''' value on it.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Creates an uncached condition on each read: reading Fecha twice here adds two separate
        ''' entries for that column, which is how one column can be filtered more than once, for
        ''' example with a lower and an upper bound.
        ''' </summary>
        Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


            Public ReadOnly Property Consecutivo() As WhereParameter
                Get
                    ' The SqlParameter from Parameters gives the condition its SQL name and type,
                    ' here @Consecutivo as int, and ColumnNames picks the column it applies to.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
                    ' Registration happens before returning, so the caller configures the same
                    ' object the Query already holds.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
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

            Public ReadOnly Property Descripcion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Elemento() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Elemento, Parameters.Elemento)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Caracteristica() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Caracteristica, Parameters.Caracteristica)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Set once by the constructor; being nested, the tear-off can reach the clause's
            ''' private _entity through it.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' Caches the first condition for this column, so repeated reads of Where.Consecutivo
        ''' return and reconfigure one entry instead of adding more; the other column properties
        ''' below follow the same pattern.
        ''' </summary>
        Public ReadOnly Property Consecutivo() As WhereParameter
            Get
                If _Consecutivo_W Is Nothing Then
                    _Consecutivo_W = TearOff.Consecutivo
                End If
                Return _Consecutivo_W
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

        Public ReadOnly Property Elemento() As WhereParameter
            Get
                If _Elemento_W Is Nothing Then
                    _Elemento_W = TearOff.Elemento
                End If
                Return _Elemento_W
            End Get
        End Property

        Public ReadOnly Property Caracteristica() As WhereParameter
            Get
                If _Caracteristica_W Is Nothing Then
                    _Caracteristica_W = TearOff.Caracteristica
                End If
                Return _Caracteristica_W
            End Get
        End Property

		''' <summary>
		''' Nothing means the column has had no cached condition since construction or the last
		''' WhereClauseReset.
		''' </summary>
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Elemento_W As WhereParameter = Nothing
		Private _Caracteristica_W As WhereParameter = Nothing

			''' <summary>
			''' Both steps are needed. Clearing only the caches would leave old conditions in the
			''' Query. Flushing only the Query would leave cached entries that the getters hand back
			''' without adding them again, so values set on them would not reach the query.
			''' </summary>
			Public Sub WhereClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Elemento_W = Nothing
		_Caracteristica_W = Nothing
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
        ''' <summary>
        ''' The entity whose Query receives every condition; fixed by the constructor.
        ''' </summary>
        Private _entity as BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
	
''' <summary>
''' One tear-off per clause, created on first use; it keeps no per-column state of its own.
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

    ''' <summary>
    ''' Creates one WhereClause per entity on first read; FlushData sets the field back to Nothing
    ''' so the next read starts fresh.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

    Private _whereClause as WhereClause = Nothing


#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate expressions: it caches one entry per column and offers a
    ''' tear-off for extra entries, but entries go to the Query's aggregate list through
    ''' AddAggregateParameter.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read here adds a new AggregateParameter, so two aggregates over the same column,
		''' such as a count and a maximum of Consecutivo, each need their own tear-off read.
		''' </summary>
		Class TearOffAggregateParameter

    Public Sub New(ByVal clause As AggregateClause)
        Me._clause = clause
    End Sub
	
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

		Public ReadOnly Property Elemento() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Elemento, Parameters.Elemento)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Caracteristica() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Caracteristica, Parameters.Caracteristica)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


		Private _clause as AggregateClause
	End Class
#End Region	

		''' <summary>
		''' Cached like the where properties: the first read registers an entry, and later reads
		''' return that same entry.
		''' </summary>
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

		Public ReadOnly Property Elemento() As AggregateParameter 
			Get
				If _Elemento_W Is Nothing Then
					_Elemento_W = TearOff.Elemento
				End If
				Return _Elemento_W
			End Get
		End Property

		Public ReadOnly Property Caracteristica() As AggregateParameter 
			Get
				If _Caracteristica_W Is Nothing Then
					_Caracteristica_W = TearOff.Caracteristica
				End If
				Return _Caracteristica_W
			End Get
		End Property

		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Elemento_W As AggregateParameter = Nothing
		Private _Caracteristica_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the six caches and flushes the Query's aggregate list together, for the same
		''' reason as WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Elemento_W = Nothing
		_Caracteristica_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
    Private _entity as BusinessEntity
	Public Sub New(ByVal entity As BusinessEntity)
		Me._entity = entity
	End Sub

	Private _tearOff As TearOffAggregateParameter
	Public ReadOnly Property TearOff As TearOffAggregateParameter
		Get
			If _tearOff Is Nothing Then
				_tearOff = new TearOffAggregateParameter(Me)
			End If

			Return _tearOff
		End Get
	End Property

	End Class


#End Region	

    ''' <summary>
    ''' One AggregateClause per entity, created on first read and dropped by FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    Private _aggregateClause as AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Dropping both clause objects before the base flush means the next Where or Aggregate read
	''' starts with empty caches rather than handing back entries from before the flush.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing
		MyBase.FlushData()
	End Sub
		
	''' <summary>
	''' QuerySource and MappingName are both set to the same table name, CaracteristicasCable.
	''' </summary>
	Public Sub New() 
		MyBase.New()
		Me.QuerySource = "CaracteristicasCable"
		Me.MappingName = "CaracteristicasCable"
	End Sub

	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	'=================================================================
	'  	Public Function LoadAll() As Boolean
	'=================================================================
	'  Loads all of the records in the database, and sets the currentRow to the first row
	'=================================================================
	Public Function LoadAll() As Boolean
	
		' Nothing rather than an empty ListDictionary, because the load-all procedure is called
		' with no arguments.
		Dim parameters As ListDictionary = Nothing
		
		
    	' The procedure name is SchemaStoredProcedure joined to the fixed name inside square
    	' brackets; the Boolean result comes straight from LoadFromSql.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_CaracteristicasCableLoadAll]", parameters)
		
	End Function

	'=================================================================
	'  Public Overridable Function LoadByPrimaryKey()  As Boolean
	'=================================================================
	'  Loads a single row of via the primary key
	'=================================================================
	Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' Pairs a new @Consecutivo int parameter with the requested key; for example,
		' LoadByPrimaryKey(7) pairs @Consecutivo with 7.
		parameters.Add(_CaracteristicasCable.Parameters.Consecutivo, Consecutivo)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_CaracteristicasCableLoadByPrimaryKey]", parameters)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every read, so every command and clause gets its
	''' own instance. ADO.NET does not allow one SqlParameter instance to belong to two parameter
	''' collections.
	''' </summary>
	Protected class Parameters 
		
		Public shared ReadOnly Property Consecutivo As SqlParameter
			Get
				' Size 0 is passed for int and datetime, whose size is fixed by the type.
				Return New SqlParameter("@Consecutivo", SqlDbType.int, 0)
			End Get
		End Property

		Public shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public shared ReadOnly Property Referencia As SqlParameter
			Get
				' Referencia is sent as varchar up to 20 characters; the other text columns use
				' 4000.
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public shared ReadOnly Property Elemento As SqlParameter
			Get
				Return New SqlParameter("@Elemento", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public shared ReadOnly Property Caracteristica As SqlParameter
			Get
				Return New SqlParameter("@Caracteristica", SqlDbType.VarChar, 4000)
			End Get
		End Property

	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Every Get/Set call, SourceColumn and clause entry in this class keys on these constants, so
	''' a column rename is made here.
	''' </summary>
	Public class ColumnNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Elemento As String = "Elemento"
		Public Const Caracteristica As String = "Caracteristica"

		''' <summary>
		''' Maps a column name to its property name through a lookup table built on the first call;
		''' all six pairs are identical, for example Fecha maps to Fecha.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Consecutivo) = _CaracteristicasCable.PropertyNames.Consecutivo
				ht(Fecha) = _CaracteristicasCable.PropertyNames.Fecha
				ht(Referencia) = _CaracteristicasCable.PropertyNames.Referencia
				ht(Descripcion) = _CaracteristicasCable.PropertyNames.Descripcion
				ht(Elemento) = _CaracteristicasCable.PropertyNames.Elemento
				ht(Caracteristica) = _CaracteristicasCable.PropertyNames.Caracteristica

			End If
			
			' A name not in the table, including one in different letter case such as fecha,
			' yields Nothing. A default Hashtable compares string keys case-sensitively and
			' returns Nothing for a missing key.
			Return CType(ht(columnName), String)

		End Function
		
		''' <summary>
		''' Shared by all instances; stays Nothing until the first ToPropertyName call fills it.
		''' </summary>
		Shared Private ht As hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Pairs with ColumnNames; ToColumnName is the inverse lookup of ToPropertyName.
	''' </summary>
	Public class PropertyNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Elemento As String = "Elemento"
		Public Const Caracteristica As String = "Caracteristica"

		Shared Public Function ToColumnName(ByVal propertyName As String) As String
		
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Consecutivo) = _CaracteristicasCable.ColumnNames.Consecutivo 
				ht(Fecha) = _CaracteristicasCable.ColumnNames.Fecha 
				ht(Referencia) = _CaracteristicasCable.ColumnNames.Referencia 
				ht(Descripcion) = _CaracteristicasCable.ColumnNames.Descripcion 
				ht(Elemento) = _CaracteristicasCable.ColumnNames.Elemento 
				ht(Caracteristica) = _CaracteristicasCable.ColumnNames.Caracteristica 

			End If
			
			' As in ToPropertyName, an unknown or differently cased name returns Nothing.
			Return CType(ht(propertyName), String)
			
		End Function

		Shared Private ht As hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string-form properties, for example s_Fecha for Fecha; nothing in this class
	''' reads them.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"
		Public Const Referencia As String = "s_Referencia"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Elemento As String = "s_Elemento"
		Public Const Caracteristica As String = "s_Caracteristica"

	End Class
	#End Region		
			
	#Region "Properties" 
		''' <summary>
		''' Typed properties read and write the current row by column name through the base-class
		''' Get/Set helpers.
		''' </summary>
		Public Overridable Property Consecutivo As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Consecutivo, Value)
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

		Public Overridable Property Elemento As String
			Get
				Return MyBase.GetString(ColumnNames.Elemento)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Elemento, Value)
			End Set
		End Property

		Public Overridable Property Caracteristica As String
			Get
				Return MyBase.GetString(ColumnNames.Caracteristica)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Caracteristica, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String-form properties map a null column to an empty string and back. Reading a null
		''' Consecutivo gives String.Empty. Assigning String.Empty, or Nothing, which VB's = treats
		''' as equal to it, sets the column to null.
		''' </summary>
		Public Overridable Property s_Consecutivo As String
			Get
				If Me.IsColumnNull(ColumnNames.Consecutivo) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else
					' Any other text is converted by SetIntegerAsString and then stored through
					' the typed Consecutivo setter, so an override of Consecutivo in a derived
					' class also runs for string assignments.
					Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null-to-empty rule as s_Consecutivo, with the conversion done by the DateTime
		''' helpers.
		''' </summary>
		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Text columns keep the same rule, so an empty string is never stored as a value:
		''' assigning one always makes the column null.
		''' </summary>
		Public Overridable Property s_Referencia As String
			Get
				If Me.IsColumnNull(ColumnNames.Referencia) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Referencia)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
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
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Descripcion)
				Else
					Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Elemento As String
			Get
				If Me.IsColumnNull(ColumnNames.Elemento) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Elemento)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Elemento)
				Else
					Me.Elemento = MyBase.SetStringAsString(ColumnNames.Elemento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Caracteristica As String
			Get
				If Me.IsColumnNull(ColumnNames.Caracteristica) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Caracteristica)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Caracteristica)
				Else
					Me.Caracteristica = MyBase.SetStringAsString(ColumnNames.Caracteristica, Value)
				End If
			End Set
		End Property


	#End Region  	

	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CaracteristicasCableInsert]"
		
    	CreateParameters(cmd)

	    Dim p As SqlParameter
	    ' Looks up the parameter CreateParameters already added; the new Parameters.Consecutivo
	    ' object read here only supplies its name, @Consecutivo.
	    p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		p.Direction = ParameterDirection.Output

		Return cmd
  
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
    	Dim cmd As SqlCommand = New SqlCommand
    	cmd.CommandType = CommandType.StoredProcedure
    	cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CaracteristicasCableUpdate]"
	
		CreateParameters(cmd)

		Return cmd	

	End Function	
	
	''' <summary>
	''' Only the key is bound, so the delete procedure identifies the row by Consecutivo alone.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
    	Dim cmd As SqlCommand = New SqlCommand
    	cmd.CommandType = CommandType.StoredProcedure
    	cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CaracteristicasCableDelete]"

    	Dim p As SqlParameter
    	p = cmd.Parameters.Add(Parameters.Consecutivo)
    	p.SourceColumn = ColumnNames.Consecutivo
    	p.SourceVersion = DataRowVersion.Current


		Return cmd
  
  	End Function	
	
	''' <summary>
	''' Adds the six parameters in declaration order; each is bound by SourceColumn to the
	''' same-named column and reads its Current value. The parameter names must match the
	''' procedure's own, because SqlClient passes stored-procedure parameters by name.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Elemento)
		p.SourceColumn = ColumnNames.Elemento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Caracteristica)
		p.SourceColumn = ColumnNames.Caracteristica
		p.SourceVersion = DataRowVersion.Current


	End Sub
	
End Class
