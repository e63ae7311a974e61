' Data-access base entity for the RegistroProductoNoConforme table, built on the dOOdads
' SqlClientEntity. It exposes the table's four columns as typed and string properties, loads rows
' through stored procedures, and builds the insert, update and delete commands that the base class
' runs. Filters and aggregates are built through the Where and Aggregate clause objects. Each of
' these is created lazily per entity and pushes parameters into the entity's Query when a column
' property is first read. FlushData drops both clause objects, so the next access starts from
' empty clause state.
#Region "Namespaces"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Declared MustInherit, so only a derived class can be instantiated; the overridable properties
''' and LoadByPrimaryKey let that subclass change behaviour.
''' </summary>
Public MustInherit Class _RegistroProductoNoConforme
	Inherits SqlClientEntity

	Public Sub New()
		' Both names are set in the constructor, so every instance, including derived ones, starts
		' bound to the same table name.
		Me.QuerySource = "RegistroProductoNoConforme"
		Me.MappingName = "RegistroProductoNoConforme"
	End Sub
	
	#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters per column: the first read of a column property adds a parameter to
    ''' the entity's Query and caches it, and later reads return that same object rather than adding
    ''' another.
    ''' </summary>
    Public Class WhereClause

        #Region "TearOff's"
        ''' <summary>
        ''' Each read of a property here creates a new WhereParameter with the Equal operand and
        ''' registers it, so reading TearOff.Fecha twice adds two separate conditions on Fecha.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					' Parameters.Consecutivo yields a new SqlParameter on every call, so each
					' WhereParameter gets its own parameter object.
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

			Public ReadOnly Property Reviso() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Reviso, Parameters.Reviso, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Aprobo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Aprobo, Parameters.Aprobo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference to the owning clause, used to reach that clause's private _entity.
			''' </summary>
			Private _clause as WhereClause
        End Class
		#End Region	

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

		Public ReadOnly Property Reviso() As WhereParameter 
			Get
				If _Reviso_W Is Nothing Then
					_Reviso_W = TearOff.Reviso
				End If
				Return _Reviso_W
			End Get
		End Property

		Public ReadOnly Property Aprobo() As WhereParameter 
			Get
				If _Aprobo_W Is Nothing Then
					_Aprobo_W = TearOff.Aprobo
				End If
				Return _Aprobo_W
			End Get
		End Property

		''' <summary>
		''' Nothing means the column's cached parameter has not been requested since construction or
		''' the last reset.
		''' </summary>
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Reviso_W As WhereParameter = Nothing
		Private _Aprobo_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears both the caches and the query's where parameters. Clearing only the caches would
        ''' leave old conditions in the query. Flushing only the query would leave properties
        ''' returning parameters that the query no longer holds.
        ''' </summary>
        Public Sub WhereClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
		''' <summary>
		''' The entity whose Query receives every parameter; it is set once, in the constructor.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		Private _tearOff As TearOffWhereParameter	
		''' <summary>
		''' Created once per clause on first access and reused afterwards.
		''' </summary>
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
    ''' Lazily created per entity; FlushData sets the backing field back to Nothing, so a fresh
    ''' clause is built after a flush.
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
    ''' Mirrors WhereClause but adds AggregateParameter objects, which are built from only the
    ''' column and parameter, with no operand.
    ''' </summary>
    Public Class AggregateClause

        #Region "AggregateParameter TearOff's"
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

		Public ReadOnly Property Reviso() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Reviso, Parameters.Reviso)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Aprobo() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Aprobo, Parameters.Aprobo)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			Private _clause as AggregateClause
        End Class
		#End Region	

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

		Public ReadOnly Property Reviso() As AggregateParameter 
			Get
				If _Reviso_W Is Nothing Then
					_Reviso_W = TearOff.Reviso
				End If
				Return _Reviso_W
			End Get
		End Property

		Public ReadOnly Property Aprobo() As AggregateParameter 
			Get
				If _Aprobo_W Is Nothing Then
					_Aprobo_W = TearOff.Aprobo
				End If
				Return _Aprobo_W
			End Get
		End Property

		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Reviso_W As AggregateParameter = Nothing
		Private _Aprobo_W As AggregateParameter = Nothing

		''' <summary>
		''' Same pairing as WhereClauseReset: the cached parameters and the query's aggregate list
		''' are cleared together, so neither keeps a stale entry.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
		Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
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

	''' <summary>
	''' Only delegates to the base class; new rows get no column defaults here.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
					
	End Sub

	''' <summary>
	''' The clause objects are dropped before the base flush, so cached parameters from the previous
	''' query are not reused against the flushed state.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Passes Nothing for parameters because the LoadAll procedure is called without arguments; the
	''' procedure name is the SchemaStoredProcedure prefix plus the fixed name, wrapped in brackets.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parameters As ListDictionary = Nothing
		
		
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_RegistroProductoNoConformeLoadAll]", parameters, CommandType.StoredProcedure)

	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_RegistroProductoNoConforme.Parameters.Consecutivo, Consecutivo)


		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_RegistroProductoNoConformeLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property returns a new SqlParameter on each read. An ADO.NET parameter can belong to
	''' only one command's collection, so each command can add its own instance. Size 0 is used for
	''' the fixed-size Int and DateTime types.
	''' </summary>
	Protected class Parameters 
		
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

		Public Shared ReadOnly Property Reviso As SqlParameter
			Get
				' VarChar parameters are sized to 20 characters; Aprobo uses the same size.
				Return New SqlParameter("@Reviso", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Aprobo As SqlParameter
			Get
				Return New SqlParameter("@Aprobo", SqlDbType.VarChar, 20)
			End Get
		End Property


	End Class
	#End Region	
	
	#Region "ColumnNames"
	Public class ColumnNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"

		''' <summary>
		''' Builds the shared Hashtable on its first call. A name not in the table returns Nothing,
		''' because the Hashtable indexer yields Nothing for a missing key.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				' Key and value are the same string, so the mapping is one-to-one on identical
				' names. For example, "Fecha" gives "Fecha", while "fecha" gives Nothing under the
				' default case-sensitive comparison.
				ht(Consecutivo) = ColumnNames.Consecutivo
				ht(Fecha) = ColumnNames.Fecha
				ht(Reviso) = ColumnNames.Reviso
				ht(Aprobo) = ColumnNames.Aprobo

			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
   	End Class
   	#End Region	
   	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"

		''' <summary>
		''' Same lazy, identity-style lookup as ToPropertyName, kept in a separate shared table.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Consecutivo) = PropertyNames.Consecutivo
				ht(Fecha) = PropertyNames.Fecha
				ht(Reviso) = PropertyNames.Reviso
				ht(Aprobo) = PropertyNames.Aprobo

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing
   	End Class
   	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, for code that binds to them by name.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"
		Public Const Reviso As String = "s_Reviso"
		Public Const Aprobo As String = "s_Aprobo"

   	End Class
   	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' The typed properties read and write the current row through base getters and setters
		''' keyed by column name.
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

		Public Overridable Property Reviso As String
			Get
				Return MyBase.GetString(ColumnNames.Reviso)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Reviso, Value)
			End Set
		End Property

		Public Overridable Property Aprobo As String
			Get
				Return MyBase.GetString(ColumnNames.Aprobo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Aprobo, Value)
			End Set
		End Property


	#End Region  
	
   	#Region "String Properties" 

		''' <summary>
		''' Maps a database null to String.Empty on read. On write, an empty string sets the column
		''' to null; any other text is converted by the base class.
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
				' VB's = treats Nothing as equal to String.Empty, so assigning Nothing also sets
				' the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else
					' The converted value is assigned through the Overridable Consecutivo property
					' rather than SetInteger, so a subclass override of the setter still runs.
					Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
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

		Public Overridable Property s_Reviso As String
			Get
				If Me.IsColumnNull(ColumnNames.Reviso) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Reviso)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Reviso)
				Else
					Me.Reviso = MyBase.SetStringAsString(ColumnNames.Reviso, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Aprobo As String
			Get
				If Me.IsColumnNull(ColumnNames.Aprobo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Aprobo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Aprobo)
				Else
					Me.Aprobo = MyBase.SetStringAsString(ColumnNames.Aprobo, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"	
	
    ''' <summary>
    ''' All four parameters are bound to the row's Current values. Consecutivo is then switched to
    ''' Output, so the value the procedure returns can flow back into the row through its
    ''' SourceColumn mapping.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
    
		Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure        
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_RegistroProductoNoConformeInsert]" 
        
		' Parameters
		CreateParameters(cmd)

		' Call the Stored Procedure with the Output param set
		Dim p As SqlParameter
		' The fresh Parameters.Consecutivo instance is used only for its name, "@Consecutivo".
		' This lookup must follow CreateParameters, because the collection indexer throws when no
		' parameter has that name.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		p.Direction = ParameterDirection.Output

        Return cmd

    End Function
	
	''' <summary>
	''' Update sends all four columns as input parameters, the key included.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure      
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_RegistroProductoNoConformeUpdate]" 

		' Parameters
		CreateParameters(cmd)

		Return cmd
			
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand =  New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_RegistroProductoNoConformeDelete]"
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' SourceColumn ties each parameter to its DataRow column, so values are taken from the row
	''' being saved rather than set by hand. All four are added in the same order for insert and
	''' update.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Reviso)
		p.SourceColumn = ColumnNames.Reviso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Aprobo)
		p.SourceColumn = ColumnNames.Aprobo
		p.SourceVersion = DataRowVersion.Current

	End Sub	
	
	#End Region	
	
End Class
