' Maps the DetallesCotizacionesClientes table to a dOOdads SqlClientEntity with six columns. Typed
' properties read and write those columns by name through the base class, and the s_ string
' properties turn an empty string into a null column and back. Where and Aggregate build query
' conditions lazily: their cached properties add a parameter to the entity's Query once, while
' TearOff adds a fresh one on every read. Loading and saving run through stored procedures whose
' names carry the SchemaStoredProcedure prefix, and each save command binds its parameters to row
' columns. FlushData drops both cached clauses so the next query starts from a new clause object.
Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Being MustInherit, the class is used through a derived class, which can replace any of the
''' Overridable column accessors or LoadByPrimaryKey.
''' </summary>
Public MustInherit Class _DetallesCotizacionesClientes
	Inherits SqlClientEntity

	Public Sub New()
		' Both the query source and the mapping name are set to the same table name.
		Me.QuerySource = "DetallesCotizacionesClientes"
		Me.MappingName = "DetallesCotizacionesClientes"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds one cached WhereParameter per column, all tied to the entity passed to the
    ''' constructor.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Each property here builds a new WhereParameter and registers it on the entity's Query.
		''' Reading the same property twice therefore adds two separate conditions on that column.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Id() As WhereParameter
				Get
					' Parameters.Id returns a new SqlParameter on every call, so no condition
					' shares a parameter instance with another condition or with a save command.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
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

			Public ReadOnly Property Semestre1() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Semestre1, Parameters.Semestre1)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Semestre2() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Semestre2, Parameters.Semestre2)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' The first read registers a condition through TearOff and caches it. Later reads return
		''' the same object without adding again, so repeated Where.Id calls all configure one
		''' condition.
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

		Public ReadOnly Property Semestre1() As WhereParameter 
			Get
				If _Semestre1_W Is Nothing Then
					_Semestre1_W = TearOff.Semestre1
				End If
				Return _Semestre1_W
			End Get
		End Property

		Public ReadOnly Property Semestre2() As WhereParameter 
			Get
				If _Semestre2_W Is Nothing Then
					_Semestre2_W = TearOff.Semestre2
				End If
				Return _Semestre2_W
			End Get
		End Property

		''' <summary>
		''' These stay Nothing until their property is first read, and again after WhereClauseReset.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _Descripcion_W As WhereParameter = Nothing
		Private _Semestre1_W As WhereParameter = Nothing
		Private _Semestre2_W As WhereParameter = Nothing

			''' <summary>
			''' Clears the cache and flushes the Query's where parameters together. Clearing only
			''' the fields would leave the old conditions in the query. Flushing only would leave
			''' the properties returning parameters that are no longer registered, so later reads
			''' would not add them again.
			''' </summary>
			Public Sub WhereClauseReset()

			_Id_W = Nothing
			_Consecutivo_W = Nothing
			_Referencia_W = Nothing
			_Descripcion_W = Nothing
			_Semestre1_W = Nothing
			_Semestre2_W = Nothing
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
		''' <summary>
		''' The nested TearOffWhereParameter reaches this private field through its _clause
		''' reference, which nesting allows.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		

	''' <summary>
	''' One tear-off object is created lazily for each clause and reused after that.
	''' </summary>
	Private _tearOff As TearOffWhereParameter = Nothing
    Public ReadOnly Property TearOff As TearOffWhereParameter
		Get
			If _tearOff Is Nothing then
				_tearOff = new TearOffWhereParameter(Me)
			End If

			Return _tearOff
		End Get
	End Property

    End Class	

    ''' <summary>
    ''' Created on first access, once per entity, and set back to Nothing by FlushData.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

    Private _whereClause As WhereClause = Nothing	
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause, but registers AggregateParameter objects in the Query's aggregate list
    ''' instead of its where list.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
	''' <summary>
	''' As with the where tear-off, every property read creates and registers a new aggregate, so
	''' one column can be aggregated more than once.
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

		Public ReadOnly Property Consecutivo() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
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

		Public ReadOnly Property Semestre1() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Semestre1, Parameters.Semestre1)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Semestre2() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Semestre2, Parameters.Semestre2)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


		Private _clause as AggregateClause
	End Class
#End Region	

		''' <summary>
		''' Cached like the where properties: only the first read registers an aggregate for the
		''' column.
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

		Public ReadOnly Property Semestre1() As AggregateParameter 
			Get
				If _Semestre1_W Is Nothing Then
					_Semestre1_W = TearOff.Semestre1
				End If
				Return _Semestre1_W
			End Get
		End Property

		Public ReadOnly Property Semestre2() As AggregateParameter 
			Get
				If _Semestre2_W Is Nothing Then
					_Semestre2_W = TearOff.Semestre2
				End If
				Return _Semestre2_W
			End Get
		End Property

		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _Descripcion_W As AggregateParameter = Nothing
		Private _Semestre1_W As AggregateParameter = Nothing
		Private _Semestre2_W As AggregateParameter = Nothing

			''' <summary>
			''' Clears the cached aggregates and flushes them from the Query in the same step, for
			''' the same reason as WhereClauseReset.
			''' </summary>
			Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Semestre1_W = Nothing
		_Semestre2_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

			End Sub
	
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
	Private _tearOff As TearOffAggregateParameter = Nothing
    Public ReadOnly Property TearOff As TearOffAggregateParameter
		Get
			If _tearOff Is Nothing then
				_tearOff = new TearOffAggregateParameter(Me)
			End If

			Return _tearOff
		End Get
	End Property

    End Class	

    ''' <summary>
    ''' Built lazily against this entity; FlushData discards it.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    Private _aggregateClause As AggregateClause = Nothing	
#End Region		

	''' <summary>
	''' Delegates to the base without setting any column defaults here.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' The clauses are released before the base flush, so parameters cached for an earlier query
	''' are not reused on the next one.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing
		MyBase.FlushData()
	End Sub
		
	''' <summary>
	''' A Nothing parameter list is passed because the load-all procedure takes no arguments. The
	''' result is whatever Boolean LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parms As ListDictionary = Nothing
		
        ' The schema prefix is placed inside the brackets, directly in front of the procedure
        ' name.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesCotizacionesClientesLoadAll]", parms)

	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Id as Integer) As Boolean

		Dim parms As ListDictionary = New ListDictionary()
		parms.Add(_DetallesCotizacionesClientes.Parameters.Id, Id)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesCotizacionesClientesLoadByPrimaryKey]", parms)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter with its name, SQL type and size: 0 for the Int and
	''' Decimal columns, 20 and 4000 for the VarChar ones. A fresh instance matters because a
	''' SqlParameter can belong to only one command's parameter collection at a time.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property Semestre1 As SqlParameter
			Get
				Return New SqlParameter("@Semestre1", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Semestre2 As SqlParameter
			Get
				Return New SqlParameter("@Semestre2", SqlDbType.Decimal, 0)
			End Get
		End Property
		
	End Class	
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' The constants match the database column names exactly. They are the keys that the typed
	''' properties and the command bindings use.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Semestre1 As String = "Semestre1"
		Public Const Semestre2 As String = "Semestre2"

        ''' <summary>
        ''' Looks up the property name for a column. The lookup is case-sensitive, so a name not in
        ''' the table, such as "id", yields Nothing, because the Hashtable returns Nothing and CStr
        ''' passes it through.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            ' The map is built on the first call and shared by all instances through the Shared
            ' field.
            If ht Is Nothing Then

                ht = new Hashtable
				
				ht(Id) = _DetallesCotizacionesClientes.PropertyNames.Id
				ht(Consecutivo) = _DetallesCotizacionesClientes.PropertyNames.Consecutivo
				ht(Referencia) = _DetallesCotizacionesClientes.PropertyNames.Referencia
				ht(Descripcion) = _DetallesCotizacionesClientes.PropertyNames.Descripcion
				ht(Semestre1) = _DetallesCotizacionesClientes.PropertyNames.Semestre1
				ht(Semestre2) = _DetallesCotizacionesClientes.PropertyNames.Semestre2

			End If

			Return CStr(ht(columnName))

		End Function

		Private Shared ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' The reverse map of ColumnNames. Here every property name equals its column name, so each
	''' lookup returns the same text it was given.
	''' </summary>
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Semestre1 As String = "Semestre1"
		Public Const Semestre2 As String = "Semestre2"

		''' <summary>
		''' A property name not in the map returns Nothing rather than throwing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Id) = _DetallesCotizacionesClientes.ColumnNames.Id
				ht(Consecutivo) = _DetallesCotizacionesClientes.ColumnNames.Consecutivo
				ht(Referencia) = _DetallesCotizacionesClientes.ColumnNames.Referencia
				ht(Descripcion) = _DetallesCotizacionesClientes.ColumnNames.Descripcion
				ht(Semestre1) = _DetallesCotizacionesClientes.ColumnNames.Semestre1
				ht(Semestre2) = _DetallesCotizacionesClientes.ColumnNames.Semestre2

			End If

			Return CStr(ht(propertyName))

		End Function

		Private Shared ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, one for each column.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Referencia As String = "s_Referencia"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Semestre1 As String = "s_Semestre1"
		Public Const Semestre2 As String = "s_Semestre2"

	End Class
	#End Region		
	
	''' <summary>
	''' Reads and writes go straight to the named column through the base; how a null column reads
	''' is left to GetInteger.
	''' </summary>
	Public Overridable Property Id As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Id)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.Id, Value)
		End Set
	End Property

	Public Overridable Property Consecutivo As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Consecutivo)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.Consecutivo, Value)
		End Set
	End Property

	Public Overridable Property Referencia As String
		Get
			Return MyBase.GetString(ColumnNames.Referencia)
		End Get
		Set
			MyBase.SetString(ColumnNames.Referencia, Value)
		End Set
	End Property

	Public Overridable Property Descripcion As String
		Get
			Return MyBase.GetString(ColumnNames.Descripcion)
		End Get
		Set
			MyBase.SetString(ColumnNames.Descripcion, Value)
		End Set
	End Property

	Public Overridable Property Semestre1 As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Semestre1)
		End Get
		Set
			MyBase.SetDecimal(ColumnNames.Semestre1, Value)
		End Set
	End Property

	Public Overridable Property Semestre2 As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Semestre2)
		End Get
		Set
			MyBase.SetDecimal(ColumnNames.Semestre2, Value)
		End Set
	End Property


	#Region "String Properties"

	''' <summary>
	''' A null column reads as String.Empty, so callers can show it without a null check. Converting
	''' a non-null value to text is left to the base helper.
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
			' In Visual Basic, comparing a String with "=" treats Nothing as empty, so assigning
			' either "" or Nothing sets the column to null.
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Id)
			Else
		' The value returned by the base helper is then written through the typed Id setter. For
		' example, "42" ends up stored through SetInteger.
		Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same null and empty-string rule as s_Id, applied to Consecutivo.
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
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Consecutivo)
			Else
		Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same null and empty-string rule, but a whitespace-only value such as " " is not empty and is
	''' stored rather than nulled.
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
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Referencia)
			Else
		Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same pattern for Descripcion. Its text is sent in a VarChar parameter of size 4000 when
	''' saved.
	''' </summary>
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
		Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Decimal columns follow the same rule, with text conversion handled by GetDecimalAsString and
	''' SetDecimalAsString.
	''' </summary>
	Public Overridable Property s_Semestre1 As String
		Get
			If Me.IsColumnNull(ColumnNames.Semestre1) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Semestre1)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Semestre1)
			Else
		' The decimal returned by the base helper is written back through the typed Semestre1
		' setter.
		Semestre1 = MyBase.SetDecimalAsString(ColumnNames.Semestre1, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same null and empty-string handling as s_Semestre1, for the second decimal column.
	''' </summary>
	Public Overridable Property s_Semestre2 As String
		Get
			If Me.IsColumnNull(ColumnNames.Semestre2) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Semestre2)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Semestre2)
			Else
		Semestre2 = MyBase.SetDecimalAsString(ColumnNames.Semestre2, Value)
			End If
		End Set
	End Property


	#End Region	

 
	#Region "SqlClauses"
	
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = new SqlCommand()	
		cmd.CommandType = CommandType.StoredProcedure	
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesCotizacionesClientesInsert]"

		' This must run before the lookup below. Looking up "@Id" by name in a collection that
		' lacks it throws.
		Me.CreateParameters(cmd)

		Dim p As SqlParameter
		p = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output

	
		Return cmd

	End Function
	
	''' <summary>
	''' The update command sends all six columns as input parameters, taken from each row's current
	''' values.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = new SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
	    cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesCotizacionesClientesUpdate]"
	    
		Me.CreateParameters(cmd)

	    Return cmd
	    
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = new SqlCommand()

		cmd.CommandType = CommandType.StoredProcedure
	    cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesCotizacionesClientesDelete]"

		Dim p As SqlParameter
		' The current row version is used, so a row whose Id was changed before deletion is
		' deleted by its new value.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id			
		p.SourceVersion = DataRowVersion.Current	

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Binds every column parameter to its source column, using the current row version, so that
	''' each executed row supplies its own values. The insert and update commands share this single
	''' binding list.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Descripcion)
		p.SourceColumn = ColumnNames.Descripcion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Semestre1)
		p.SourceColumn = ColumnNames.Semestre1
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Semestre2)
		p.SourceColumn = ColumnNames.Semestre2
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	#End Region	

End Class
