' Defines an abstract dOOdads entity for the DetallesVerificacionConductorEstañado table and
' exposes its nine columns in two ways: as typed properties, and as s_ text properties that map
' empty text to a database null. Rows are read through the LoadAll and LoadByPrimaryKey stored
' procedures. Saving uses the overridden insert, update and delete command builders, whose
' parameters are bound to row columns by SourceColumn. The Where and Aggregate clauses are created
' lazily for each entity and register parameters on the entity's Query as their column properties
' are read; FlushData drops both clauses so the next query starts empty. The nested Parameters,
' ColumnNames, PropertyNames and StringPropertyNames classes hold the parameter shapes and name
' tables that the other parts look up.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Being MustInherit, this class cannot be created directly; a derived class supplies the concrete
''' entity and may override the Overridable properties and LoadByPrimaryKey.
''' </summary>
Public MustInherit Class _DetallesVerificacionConductorEstañado
    Inherits SqlClientEntity

	''' <summary>
	''' Stays Nothing until Where is first read, and FlushData sets it back to Nothing, so each
	''' entity holds one clause and its cached parameters until the next flush.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
	''' <summary>
	''' Follows the same lifecycle as _whereClause: Aggregate creates it lazily and FlushData clears
	''' it.
	''' </summary>
	Private _aggregateClause As AggregateClause = Nothing

	Public Sub New() 
		' QuerySource and MappingName both carry the table name, including the ñ, for the base
		' class to work with.
		Me.QuerySource = "DetallesVerificacionConductorEstañado"
		Me.MappingName = "DetallesVerificacionConductorEstañado"
	End Sub

	''' <summary>
	''' Adds nothing to the base AddNew and is kept only as an override point.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	Public Overrides Sub FlushData()
		' The clauses are dropped before the base flush, so the old cached WhereParameter and
		' AggregateParameter objects are not reused; the next read of Where or Aggregate builds
		' fresh ones.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	#Region "LoadAll"
	
	Public Function LoadAll() As Boolean
	
		' LoadAll sends no parameters, so it passes Nothing rather than an empty dictionary.
		Dim parameters As ListDictionary = Nothing
		
    	' The SchemaStoredProcedure prefix goes inside the square brackets together with the
    	' procedure name, and the Boolean result is whatever LoadFromSql reports.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesVerificacionConductorEstañadoLoadAll]", parameters, CommandType.StoredProcedure)
		
	End Function

	#End Region	


	#Region "LoadByPrimaryKey"
	
	Public Overridable Function LoadByPrimaryKey(Id As Integer) As Boolean

		' The key is a new @Id SqlParameter from the Parameters class. For example, Id = 42 gives
		' a dictionary with one entry, @Id mapped to 42, and the LoadByPrimaryKey procedure runs
		' with it.
		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_DetallesVerificacionConductorEstañado.Parameters.Id, Id)

    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesVerificacionConductorEstañadoLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#End Region
	

#Region "Properties"
#Region "Id"
	''' <summary>
	''' Maps to DetallesVerificacionConductorEstañado.Id
	''' </summary>
	Public Overridable Property Id() As Integer   
		Get
			' Each typed getter and setter reads and writes through the base class by column name,
			' so every name in ColumnNames must match a column of the loaded data.
			Return MyBase.GetInteger(ColumnNames.Id)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Id, Value)
		End Set
	End Property
#End Region	

#Region "Consecutivo"
	''' <summary>
	''' Maps to DetallesVerificacionConductorEstañado.Consecutivo
	''' </summary>
	Public Overridable Property Consecutivo() As Integer   
		Get
			Return MyBase.GetInteger(ColumnNames.Consecutivo)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Consecutivo, Value)
		End Set
	End Property
#End Region	

#Region "Fecha"
	''' <summary>
	''' Maps to DetallesVerificacionConductorEstañado.Fecha
	''' </summary>
	Public Overridable Property Fecha() As DateTime   
		Get
			' Fecha and Hora are separate DateTime columns, read and written independently and
			' sent as separate DateTime parameters.
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property
#End Region	

#Region "Hora"
	''' <summary>
	''' Maps to DetallesVerificacionConductorEstañado.Hora
	''' </summary>
	Public Overridable Property Hora() As DateTime   
		Get
			Return MyBase.GetDateTime(ColumnNames.Hora)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Hora, Value)
		End Set
	End Property
#End Region	

#Region "Punta1L"
	''' <summary>
	''' Maps to DetallesVerificacionConductorEstañado.Punta1L
	''' </summary>
	Public Overridable Property Punta1L() As String   
		Get
			' The four Punta columns and Responsable are strings, and Parameters declares each of
			' them as VarChar with a size of 20.
			Return MyBase.GetString(ColumnNames.Punta1L)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Punta1L, Value)
		End Set
	End Property
#End Region	

#Region "Punta2L"
	''' <summary>
	''' Maps to DetallesVerificacionConductorEstañado.Punta2L
	''' </summary>
	Public Overridable Property Punta2L() As String   
		Get
			Return MyBase.GetString(ColumnNames.Punta2L)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Punta2L, Value)
		End Set
	End Property
#End Region	

#Region "Punta1D"
	''' <summary>
	''' Maps to DetallesVerificacionConductorEstañado.Punta1D
	''' </summary>
	Public Overridable Property Punta1D() As String   
		Get
			Return MyBase.GetString(ColumnNames.Punta1D)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Punta1D, Value)
		End Set
	End Property
#End Region	

#Region "Punta2D"
	''' <summary>
	''' Maps to DetallesVerificacionConductorEstañado.Punta2D
	''' </summary>
	Public Overridable Property Punta2D() As String   
		Get
			Return MyBase.GetString(ColumnNames.Punta2D)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Punta2D, Value)
		End Set
	End Property
#End Region	

#Region "Responsable"
	''' <summary>
	''' Maps to DetallesVerificacionConductorEstañado.Responsable
	''' </summary>
	Public Overridable Property Responsable() As String   
		Get
			Return MyBase.GetString(ColumnNames.Responsable)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Responsable, Value)
		End Set
	End Property
#End Region	


#Region "String Properties"

	''' <summary>
	''' Each s_ property gives a text view of its column. A null column reads as String.Empty, and
	''' assigning String.Empty sets the column to null instead of storing a value.
	''' </summary>
	Public Overridable Property s_Id() As String
		Get
			If Me.IsColumnNull(ColumnNames.Id) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Id)
			End If
		End Get
		Set(ByVal Value As String)
			' In VB, the = operator on strings treats Nothing as equal to String.Empty, so
			' assigning Nothing also nulls the column. Any other text goes through
			' SetIntegerAsString, and the result is stored through the typed Id setter.
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Id)
			Else
				Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Consecutivo() As String
		Get
			If Me.IsColumnNull(ColumnNames.Consecutivo) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Consecutivo)
			Else
				' Uses the same flow as s_Id: non-empty text is converted by the base class and
				' written through the typed Consecutivo setter.
				Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Fecha() As String
		Get
			If Me.IsColumnNull(ColumnNames.Fecha) Then
				Return String.Empty
			Else
				' Dates come back as text from the base GetDateTimeAsString, so the text format
				' comes from the base class, not from this code.
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Fecha)
			Else
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Hora() As String
		Get
			If Me.IsColumnNull(ColumnNames.Hora) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Hora)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Hora)
			Else
				' For Hora, non-empty text is converted by SetDateTimeAsString and stored through
				' the typed DateTime setter, the same way as Fecha.
				Me.Hora = MyBase.SetDateTimeAsString(ColumnNames.Hora, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Punta1L() As String
		Get
			If Me.IsColumnNull(ColumnNames.Punta1L) Then
				Return String.Empty
			Else
				' Because the setter turns String.Empty into null, these text columns can never
				' hold an empty string through the s_ properties, and reading back gives
				' String.Empty whether the column is null or not.
				Return MyBase.GetStringAsString(ColumnNames.Punta1L)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Punta1L)
			Else
				Me.Punta1L = MyBase.SetStringAsString(ColumnNames.Punta1L, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Punta2L() As String
		Get
			If Me.IsColumnNull(ColumnNames.Punta2L) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Punta2L)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Punta2L)
			Else
				Me.Punta2L = MyBase.SetStringAsString(ColumnNames.Punta2L, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Punta1D() As String
		Get
			If Me.IsColumnNull(ColumnNames.Punta1D) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Punta1D)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Punta1D)
			Else
				Me.Punta1D = MyBase.SetStringAsString(ColumnNames.Punta1D, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Punta2D() As String
		Get
			If Me.IsColumnNull(ColumnNames.Punta2D) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Punta2D)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Punta2D)
			Else
				Me.Punta2D = MyBase.SetStringAsString(ColumnNames.Punta2D, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Responsable() As String
		Get
			If Me.IsColumnNull(ColumnNames.Responsable) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Responsable)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Responsable)
			Else
				' Responsable follows the same null mapping as the four Punta columns and is the
				' last of the nine columns that CreateParameters binds.
				Me.Responsable = MyBase.SetStringAsString(ColumnNames.Responsable, Value)
			End If
		End Set
	End Property


#End Region  	
#End Region

#Region "Where and Aggregate"

	''' <summary>
	''' Created on first access and then reused, so conditions set through Where.Id and the other
	''' column properties stay on this entity's Query until WhereClauseReset or FlushData.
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
	''' Created lazily and reused in the same way as Where, but it feeds aggregate parameters rather
	''' than conditions into the same Query.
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

#Region "Commands"

	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesVerificacionConductorEstañadoInsert]"
	
		CreateParameters(cmd)
		
		Dim p As SqlParameter
		' Looks the parameter up by name in this command's own collection, so this step must come
		' after CreateParameters has added it.
		p = cmd.Parameters(_DetallesVerificacionConductorEstañado.Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output
    
		Return cmd 

	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure    
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesVerificacionConductorEstañadoUpdate]"
		
		CreateParameters(cmd) 
		    
		Return cmd
	
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure    
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesVerificacionConductorEstañadoDelete]"
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(_DetallesVerificacionConductorEstañado.Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one new SqlParameter per column, each bound by SourceColumn to the matching DataRow
	''' column and reading its Current value. The insert and update procedures therefore receive the
	''' same nine parameter names, and adding a column means adding it here, in Parameters and in
	''' ColumnNames.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(_DetallesVerificacionConductorEstañado.Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesVerificacionConductorEstañado.Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesVerificacionConductorEstañado.Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesVerificacionConductorEstañado.Parameters.Hora)
		p.SourceColumn = ColumnNames.Hora
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesVerificacionConductorEstañado.Parameters.Punta1L)
		p.SourceColumn = ColumnNames.Punta1L
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesVerificacionConductorEstañado.Parameters.Punta2L)
		p.SourceColumn = ColumnNames.Punta2L
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesVerificacionConductorEstañado.Parameters.Punta1D)
		p.SourceColumn = ColumnNames.Punta1D
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesVerificacionConductorEstañado.Parameters.Punta2D)
		p.SourceColumn = ColumnNames.Punta2D
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_DetallesVerificacionConductorEstañado.Parameters.Responsable)
		p.SourceColumn = ColumnNames.Responsable
		p.SourceVersion = DataRowVersion.Current

	End Sub

#End Region

#Region "Where Clause"
    ''' <summary>
    ''' Exposes one cached WhereParameter per column. The first read of a column property creates it
    ''' through TearOff, which also registers it on the entity's Query; later reads return that same
    ''' object, so the condition is added only once.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Unlike the cached properties on WhereClause, every read here creates and registers a new
		''' WhereParameter. Reading TearOff.Fecha twice therefore adds two separate conditions on
		''' Fecha to the query.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
					' The parameter is registered before it is returned, so setting its value or
					' operator afterwards changes an object the query already holds.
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

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Hora() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Hora, Parameters.Hora)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Punta1L() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Punta1L, Parameters.Punta1L)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Punta2L() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Punta2L, Parameters.Punta2L)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Punta1D() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Punta1D, Parameters.Punta1D)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Punta2D() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Punta2D, Parameters.Punta2D)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Responsable() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Responsable, Parameters.Responsable)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Refers back to the owning clause and is used only to reach that clause's private
			''' _entity.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' Works as a lazy cache: the first read calls TearOff.Id and keeps the result in _Id_W,
		''' and every later read returns it until WhereClauseReset.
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

		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Hora() As WhereParameter 
			Get
				If _Hora_W Is Nothing Then
					_Hora_W = TearOff.Hora
				End If
				Return _Hora_W
			End Get
		End Property

		Public ReadOnly Property Punta1L() As WhereParameter 
			Get
				If _Punta1L_W Is Nothing Then
					_Punta1L_W = TearOff.Punta1L
				End If
				Return _Punta1L_W
			End Get
		End Property

		Public ReadOnly Property Punta2L() As WhereParameter 
			Get
				If _Punta2L_W Is Nothing Then
					_Punta2L_W = TearOff.Punta2L
				End If
				Return _Punta2L_W
			End Get
		End Property

		Public ReadOnly Property Punta1D() As WhereParameter 
			Get
				If _Punta1D_W Is Nothing Then
					_Punta1D_W = TearOff.Punta1D
				End If
				Return _Punta1D_W
			End Get
		End Property

		Public ReadOnly Property Punta2D() As WhereParameter 
			Get
				If _Punta2D_W Is Nothing Then
					_Punta2D_W = TearOff.Punta2D
				End If
				Return _Punta2D_W
			End Get
		End Property

		Public ReadOnly Property Responsable() As WhereParameter 
			Get
				If _Responsable_W Is Nothing Then
					_Responsable_W = TearOff.Responsable
				End If
				Return _Responsable_W
			End Get
		End Property

		''' <summary>
		''' Each field stays Nothing until its property is first read, and WhereClauseReset sets all
		''' nine back to Nothing.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Hora_W As WhereParameter = Nothing
		Private _Punta1L_W As WhereParameter = Nothing
		Private _Punta2L_W As WhereParameter = Nothing
		Private _Punta1D_W As WhereParameter = Nothing
		Private _Punta2D_W As WhereParameter = Nothing
		Private _Responsable_W As WhereParameter = Nothing

	
		''' <summary>
		''' Clears both sides together, the cached fields and the parameters already registered on
		''' the query. If only the fields were cleared, the old conditions would stay on the query
		''' while new reads added fresh ones next to them.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Hora_W = Nothing
		_Punta1L_W = Nothing
		_Punta2L_W = Nothing
		_Punta1D_W = Nothing
		_Punta2D_W = Nothing
		_Responsable_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Each clause has one TearOff helper, created on first use and not cleared by
		''' WhereClauseReset.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				if _tearOff Is Nothing then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' The entity whose Query receives every parameter that this clause and its TearOff create.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
End Class	

#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates: each column property caches one AggregateParameter,
    ''' registered on the entity's Query the first time it is read.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Every read creates and registers a new AggregateParameter, so several aggregates on the
		''' same column can be built through this helper.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
	
		Public ReadOnly Property Id() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
				' Registered through AddAggregateParameter, which keeps aggregate parameters apart
				' from where parameters so each kind can be flushed on its own.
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

		Public ReadOnly Property Hora() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Hora, Parameters.Hora)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Punta1L() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Punta1L, Parameters.Punta1L)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Punta2L() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Punta2L, Parameters.Punta2L)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Punta1D() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Punta1D, Parameters.Punta1D)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Punta2D() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Punta2D, Parameters.Punta2D)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Responsable() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Responsable, Parameters.Responsable)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Cached like WhereClause.Id, so a second read returns the same AggregateParameter instead
		''' of adding another.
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

		Public ReadOnly Property Hora() As AggregateParameter 
			Get
				If _Hora_W Is Nothing Then
					_Hora_W = TearOff.Hora
				End If
				Return _Hora_W
			End Get
		End Property

		Public ReadOnly Property Punta1L() As AggregateParameter 
			Get
				If _Punta1L_W Is Nothing Then
					_Punta1L_W = TearOff.Punta1L
				End If
				Return _Punta1L_W
			End Get
		End Property

		Public ReadOnly Property Punta2L() As AggregateParameter 
			Get
				If _Punta2L_W Is Nothing Then
					_Punta2L_W = TearOff.Punta2L
				End If
				Return _Punta2L_W
			End Get
		End Property

		Public ReadOnly Property Punta1D() As AggregateParameter 
			Get
				If _Punta1D_W Is Nothing Then
					_Punta1D_W = TearOff.Punta1D
				End If
				Return _Punta1D_W
			End Get
		End Property

		Public ReadOnly Property Punta2D() As AggregateParameter 
			Get
				If _Punta2D_W Is Nothing Then
					_Punta2D_W = TearOff.Punta2D
				End If
				Return _Punta2D_W
			End Get
		End Property

		Public ReadOnly Property Responsable() As AggregateParameter 
			Get
				If _Responsable_W Is Nothing Then
					_Responsable_W = TearOff.Responsable
				End If
				Return _Responsable_W
			End Get
		End Property

		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Hora_W As AggregateParameter = Nothing
		Private _Punta1L_W As AggregateParameter = Nothing
		Private _Punta2L_W As AggregateParameter = Nothing
		Private _Punta1D_W As AggregateParameter = Nothing
		Private _Punta2D_W As AggregateParameter = Nothing
		Private _Responsable_W As AggregateParameter = Nothing

	
		''' <summary>
		''' Clears the nine cached fields and then calls FlushAggregateParameters, which keeps the
		''' cache and the query's aggregate list empty together; where parameters are left
		''' untouched.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Hora_W = Nothing
		_Punta1L_W = Nothing
		_Punta2L_W = Nothing
		_Punta1D_W = Nothing
		_Punta2D_W = Nothing
		_Responsable_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Each aggregate clause has one TearOff helper, created lazily and kept across
		''' AggregateClauseReset.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				if _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' The entity whose Query collects the aggregate parameters built here.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
End Class	

#End Region	

#Region "Parameters"
	''' <summary>
	''' Every property returns a new SqlParameter on each read, because an SqlParameter can belong
	''' to only one command's parameter collection at a time. The load, insert, update and delete
	''' paths therefore each get their own instance.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id() As SqlParameter
			Get
				' Int and DateTime parameters are given size 0 because their SQL types already fix
				' their width.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Consecutivo() As SqlParameter
			Get
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Fecha() As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Hora() As SqlParameter
			Get
				Return New SqlParameter("@Hora", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Punta1L() As SqlParameter
			Get
				' Every text parameter is declared as VarChar with a size of 20.
				Return New SqlParameter("@Punta1L", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Punta2L() As SqlParameter
			Get
				Return New SqlParameter("@Punta2L", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Punta1D() As SqlParameter
			Get
				Return New SqlParameter("@Punta1D", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Punta2D() As SqlParameter
			Get
				Return New SqlParameter("@Punta2D", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Responsable() As SqlParameter
			Get
				Return New SqlParameter("@Responsable", SqlDbType.VarChar, 20)
			End Get
		End Property

	End Class
#End Region	

#Region "ColumnNames"
	''' <summary>
	''' Holds the column names used for field access, for SourceColumn bindings and as
	''' WhereParameter keys; here each one is spelled the same as its property name.
	''' </summary>
	Public class ColumnNames
		
        Public Const Id As String = "Id"
        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"
        Public Const Hora As String = "Hora"
        Public Const Punta1L As String = "Punta1L"
        Public Const Punta2L As String = "Punta2L"
        Public Const Punta1D As String = "Punta1D"
        Public Const Punta2D As String = "Punta2D"
        Public Const Responsable As String = "Responsable"

		''' <summary>
		''' Builds the column-to-property table on the first call and reuses it afterwards. For
		''' example, ToPropertyName("Hora") returns "Hora", while an unknown or differently cased
		''' name such as "hora" finds no key and returns Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _DetallesVerificacionConductorEstañado.PropertyNames.Id
				ht(Consecutivo) = _DetallesVerificacionConductorEstañado.PropertyNames.Consecutivo
				ht(Fecha) = _DetallesVerificacionConductorEstañado.PropertyNames.Fecha
				ht(Hora) = _DetallesVerificacionConductorEstañado.PropertyNames.Hora
				ht(Punta1L) = _DetallesVerificacionConductorEstañado.PropertyNames.Punta1L
				ht(Punta2L) = _DetallesVerificacionConductorEstañado.PropertyNames.Punta2L
				ht(Punta1D) = _DetallesVerificacionConductorEstañado.PropertyNames.Punta1D
				ht(Punta2D) = _DetallesVerificacionConductorEstañado.PropertyNames.Punta2D
				ht(Responsable) = _DetallesVerificacionConductorEstañado.PropertyNames.Responsable

			End If
			
			Return CType(ht(columnName), String)
							   
		End Function

		''' <summary>
		''' Shared by all callers and stays Nothing until the first ToPropertyName call fills it.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
#End Region	
	
#Region "PropertyNames"
	Public class PropertyNames
		
        Public Const Id As String = "Id"
        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"
        Public Const Hora As String = "Hora"
        Public Const Punta1L As String = "Punta1L"
        Public Const Punta2L As String = "Punta2L"
        Public Const Punta1D As String = "Punta1D"
        Public Const Punta2D As String = "Punta2D"
        Public Const Responsable As String = "Responsable"

		''' <summary>
		''' Works as the reverse lookup of ColumnNames.ToPropertyName, with the same lazy table and
		''' case-sensitive keys, so an s_ name such as "s_Fecha" returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _DetallesVerificacionConductorEstañado.ColumnNames.Id
				ht(Consecutivo) = _DetallesVerificacionConductorEstañado.ColumnNames.Consecutivo
				ht(Fecha) = _DetallesVerificacionConductorEstañado.ColumnNames.Fecha
				ht(Hora) = _DetallesVerificacionConductorEstañado.ColumnNames.Hora
				ht(Punta1L) = _DetallesVerificacionConductorEstañado.ColumnNames.Punta1L
				ht(Punta2L) = _DetallesVerificacionConductorEstañado.ColumnNames.Punta2L
				ht(Punta1D) = _DetallesVerificacionConductorEstañado.ColumnNames.Punta1D
				ht(Punta2D) = _DetallesVerificacionConductorEstañado.ColumnNames.Punta2D
				ht(Responsable) = _DetallesVerificacionConductorEstañado.ColumnNames.Responsable

			End If
			
			Return CType(ht(propertyName), String)
							   
		End Function

		''' <summary>
		''' A separate shared table from the one in ColumnNames, built on the first ToColumnName
		''' call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
#End Region		

#Region "StringPropertyNames"
	''' <summary>
	''' Holds the names of the s_ text properties for code that refers to them by string; neither
	''' the ColumnNames table nor the PropertyNames table includes these names.
	''' </summary>
	Public class StringPropertyNames
		
        Public Const Id As String = "s_Id"
        Public Const Consecutivo As String = "s_Consecutivo"
        Public Const Fecha As String = "s_Fecha"
        Public Const Hora As String = "s_Hora"
        Public Const Punta1L As String = "s_Punta1L"
        Public Const Punta2L As String = "s_Punta2L"
        Public Const Punta1D As String = "s_Punta1D"
        Public Const Punta2D As String = "s_Punta2D"
        Public Const Responsable As String = "s_Responsable"

	End Class
#End Region			
	
End Class
