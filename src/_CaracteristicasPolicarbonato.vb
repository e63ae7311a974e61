' Maps the CaracteristicasPolicarbonato table onto a data entity that loads, filters and saves
' rows through stored procedures and the base class's Query object. Reading Where or Aggregate
' lazily builds a clause object whose column properties register parameters on the entity's Query.
' LoadAll and LoadByPrimaryKey fill the entity through LoadFromSql. Typed properties read and
' write the current row's columns, while the s_ properties exchange the same values as text, with
' empty text meaning database null. For saves, the base class asks for insert, update and delete
' commands, which bind SqlParameters from the Parameters factory to the columns listed in
' ColumnNames.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so it is only used through a subclass, which inherits the loading,
''' clause-building and command-building members below.
''' </summary>
Public MustInherit Class _CaracteristicasPolicarbonato
    Inherits SqlClientEntity

	''' <summary>
	''' Both the query source and the mapping name are set to the table name before any load or
	''' query can be built on this entity.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "CaracteristicasPolicarbonato"
		Me.MappingName = "CaracteristicasPolicarbonato"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds one cached WhereParameter per column for a single entity; the first read of a column
    ''' property adds an equality condition to the entity's Query, and later reads return that same
    ''' object, so reading a property again does not add a duplicate condition.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "TearOff's"
        ''' <summary>
        ''' Unlike the cached properties of WhereClause, every read of a property here builds a new
        ''' WhereParameter and adds it to the Query, so reading Fecha twice yields two separate
        ''' conditions on the same column.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					' The condition defaults to Equal and pairs the column name with a fresh
					' SqlParameter from the Parameters factory; it is registered with the Query
					' before it is returned, so the caller's later changes act on an object the
					' Query already holds.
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

			Public ReadOnly Property Referencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Elemento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Elemento, Parameters.Elemento, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Caracteristica() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Caracteristica, Parameters.Caracteristica, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
        End Class
		
	    ''' <summary>
	    ''' Created once per WhereClause and reused after that; only the parameters it hands out are
	    ''' new on each read.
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
    ''' The first read calls TearOff.Consecutivo, which both builds and registers the parameter; the
    ''' field then keeps it until WhereClauseReset clears it.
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
    ''' Nothing means the column has no cached condition yet; any other value means that condition
    ''' is already in the Query.
    ''' </summary>
    Private _Consecutivo_W As WhereParameter = Nothing
    Private _Fecha_W As WhereParameter = Nothing
    Private _Referencia_W As WhereParameter = Nothing
    Private _Descripcion_W As WhereParameter = Nothing
    Private _Elemento_W As WhereParameter = Nothing
    Private _Caracteristica_W As WhereParameter = Nothing

    ''' <summary>
    ''' Clears the cache and flushes the Query's where parameters together. Clearing only the fields
    ''' would leave old conditions in the Query, and flushing only the Query would leave these
    ''' properties returning parameters it no longer holds.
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
    ''' The entity passed in at construction; every parameter created through this clause is added
    ''' to this entity's Query.
    ''' </summary>
    Private _entity As BusinessEntity
    End Class	
	
    ''' <summary>
    ''' Built lazily by Where and set back to Nothing by FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Follows the same caching pattern as WhereClause, but adds AggregateParameters through
    ''' AddAggregateParameter, and no operand is given, only the column name and its SqlParameter.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "AggregateParameter TearOff's"
    ''' <summary>
    ''' Every read adds another AggregateParameter to the Query, so two reads of Referencia register
    ''' two aggregates on that column.
    ''' </summary>
    Public class TearOffAggregateParameter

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
	
    ''' <summary>
    ''' Lazily created and reused for the life of this AggregateClause.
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
#End Region	

		''' <summary>
		''' The first read registers the aggregate through TearOff; later reads return the cached
		''' one without adding anything to the Query.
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
		''' Clears the fields and flushes the Query's aggregate parameters together, so the cache
		''' and the Query stay in step.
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
	
		Private _entity As BusinessEntity
    End Class	
	
    Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Only defers to the base class; no column values are set here, so a new row's columns stay as
	''' the base leaves them.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()

	End Sub
	
	''' <summary>
	''' Drops both clause objects before the base flush, so the next Where or Aggregate read builds
	''' new clauses with empty caches instead of returning parameters created before the flush.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Passes no parameter list and runs the LoadAll stored procedure. The procedure name is the
	''' SchemaStoredProcedure prefix followed by the procedure name, wrapped in square brackets, and
	''' the Boolean is whatever LoadFromSql returns.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim listaParametros As ListDictionary = Nothing
		
    
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_CaracteristicasPolicarbonatoLoadAll]", listaParametros, CommandType.StoredProcedure)

	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Int32) As Boolean

		Dim listaParametros As ListDictionary = New ListDictionary() 
		listaParametros.Add(_CaracteristicasPolicarbonato.Parameters.Consecutivo, Consecutivo)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_CaracteristicasPolicarbonatoLoadByPrimaryKey]", listaParametros, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every read, so commands and clauses never share
	''' an instance; ADO.NET does not let one SqlParameter belong to two parameter collections at
	''' once.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' A size of 0 for the Int and DateTime types leaves the size to the fixed-length type.
		''' </summary>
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

		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				' Referencia is sized to 20 characters, while Descripcion, Elemento and
				' Caracteristica use 4000; these sizes go with every command and clause built from
				' this factory.
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property Elemento As SqlParameter
			Get
				Return New SqlParameter("@Elemento", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property Caracteristica As SqlParameter
			Get
				Return New SqlParameter("@Caracteristica", SqlDbType.VarChar, 4000)
			End Get
		End Property

	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Column names as used by the typed accessors, the SourceColumn bindings and the clause
	''' parameters.
	''' </summary>
	Public class ColumnNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Elemento As String = "Elemento"
		Public Const Caracteristica As String = "Caracteristica"

		''' <summary>
		''' Builds the lookup table on the first call and reuses it afterwards. A name not in the
		''' table returns Nothing rather than raising an error, and that includes a name that
		''' differs only in case, since Hashtable keys compare case-sensitively by default.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Consecutivo) = _CaracteristicasPolicarbonato.PropertyNames.Consecutivo
				ht(Fecha) = _CaracteristicasPolicarbonato.PropertyNames.Fecha
				ht(Referencia) = _CaracteristicasPolicarbonato.PropertyNames.Referencia
				ht(Descripcion) = _CaracteristicasPolicarbonato.PropertyNames.Descripcion
				ht(Elemento) = _CaracteristicasPolicarbonato.PropertyNames.Elemento
				ht(Caracteristica) = _CaracteristicasPolicarbonato.PropertyNames.Caracteristica

			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by every instance and filled only once; PropertyNames keeps its own separate
		''' table.
		''' </summary>
		Shared Private ht  As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Each property name here equals its column name, so both lookups map a known name onto
	''' itself; for example, ToColumnName("Fecha") returns "Fecha".
	''' </summary>
	Public class PropertyNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Elemento As String = "Elemento"
		Public Const Caracteristica As String = "Caracteristica"


		''' <summary>
		''' Uses the same lazy table as ToPropertyName, in the other direction, and an unknown name
		''' gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Consecutivo) = _CaracteristicasPolicarbonato.ColumnNames.Consecutivo
				ht(Fecha) = _CaracteristicasPolicarbonato.ColumnNames.Fecha
				ht(Referencia) = _CaracteristicasPolicarbonato.ColumnNames.Referencia
				ht(Descripcion) = _CaracteristicasPolicarbonato.ColumnNames.Descripcion
				ht(Elemento) = _CaracteristicasPolicarbonato.ColumnNames.Elemento
				ht(Caracteristica) = _CaracteristicasPolicarbonato.ColumnNames.Caracteristica

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function

		Shared Private ht  As Hashtable = Nothing		
	End Class	
	#End Region
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ text properties below, each formed from the property name with an s_ prefix.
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
		''' Reads and writes the current row through the base typed accessors, keyed by column name;
		''' null handling is left to those accessors, while the s_ form below checks for null first.
		''' </summary>
		Public Overridable Property Consecutivo As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set(ByVal Value As Int32)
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
		''' Returns an empty string for a null column instead of calling the converter.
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
				' In Visual Basic, comparing a Nothing string with = treats it as equal to
				' String.Empty, so assigning Nothing also sets the column to null.
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else
					' Any other text is converted by SetIntegerAsString, and the result is stored
					' through the typed Consecutivo setter; for example, "15" becomes 15.
					Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Follows the same pattern for the date: null reads as empty text, empty text or Nothing
		''' writes null, and other text goes through SetDateTimeAsString.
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
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Text stays text for string columns, but an empty string cannot be stored as such through
		''' this property, because the setter maps it to null.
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

		Public Overridable Property s_Elemento As String
			Get
				If Me.IsColumnNull(ColumnNames.Elemento) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Elemento)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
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
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Caracteristica)
				Else
					Me.Caracteristica = MyBase.SetStringAsString(ColumnNames.Caracteristica, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
		''' <summary>
		''' Built on the first read and kept until FlushData sets it back to Nothing, so conditions
		''' added through it build up across reads.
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
		''' Built lazily and kept until FlushData, the same way as Where; aggregates added through
		''' it build up across reads.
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
	
	Protected Overrides Function GetInsertCommand() As IDbCommand
    
		Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CaracteristicasPolicarbonatoInsert]" 
    
        CreateParameters(cmd)

		Dim p As SqlParameter
		' The parameter is looked up by name in the command's own collection, because the factory
		' returns a new object on every read; only the ParameterName of that throwaway object is
		' used.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		p.Direction = ParameterDirection.Output

   
		Return cmd
   
	End Function
	
	''' <summary>
	''' All six parameters, the key included, are plain inputs taken from the row's current values.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CaracteristicasPolicarbonatoUpdate]" 
    
        CreateParameters(cmd)

   
		Return cmd
   
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_CaracteristicasPolicarbonatoDelete]" 

		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

   
		Return cmd
   
	End Function	
	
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
