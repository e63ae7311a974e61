' Maps one database table of timestamped readings (a sequence number, a date, a time, five short
' text fields and a signature) onto a strongly typed entity built on the SqlClientEntity base
' class. Rows are loaded through named stored procedures. They are read and written through typed
' properties and through parallel string properties that turn empty text into database nulls.
' Filters and aggregates are built through the lazily created Where and Aggregate clause objects,
' which register parameters on the base query. The insert, update and delete commands share one
' parameter-building routine, so a row's columns reach the procedures by name and row version.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Abstract base entity: a concrete subclass must derive from it, and every typed member here reads
''' and writes columns by the constant names in ColumnNames, which must match the table and the
''' stored procedure parameters.
''' </summary>
Public MustInherit Class _DetallesControlTemperaturaInyectora
	Inherits SqlClientEntity

		''' <summary>
		''' Points both the query source and the mapping at the same table name, so generated
		''' queries and column mapping resolve against one table.
		''' </summary>
		Public Sub New() 
			Me.QuerySource = "DetallesControlTemperaturaInyectora"
			Me.MappingName = "DetallesControlTemperaturaInyectora"
		End Sub

	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
					
	''' <summary>
	''' Drops the cached Where and Aggregate clause objects before the base flush, so the next
	''' access to Where or Aggregate builds fresh ones bound to this entity.
	''' </summary>
	Public Overrides Sub FlushData()
		' Without this reset, a cached clause would keep handing out WhereParameter objects that
		' belong to a query state that no longer exists after the flush.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
				
	''' <summary>
	''' Loads every row through the LoadAll procedure with no parameters and returns the Boolean
	''' result that LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parms As ListDictionary = Nothing
		
    	' The schema prefix from SchemaStoredProcedure goes in front of the procedure name, and
    	' the whole name is wrapped in brackets.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesControlTemperaturaInyectoraLoadAll]", parms, CommandType.StoredProcedure)
	
	End Function

	''' <summary>
	''' Loads the single row whose Id matches, through the LoadByPrimaryKey procedure, and passes Id
	''' as the only parameter.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(Id As Integer) As Boolean

		Dim parms As ListDictionary = New ListDictionary()
		' The dictionary key is a fresh SqlParameter named "@Id" of type Int, and the value is the
		' caller's Id.
		parms.Add(_DetallesControlTemperaturaInyectora.Parameters.Id, Id)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesControlTemperaturaInyectoraLoadByPrimaryKey]", parms, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Parameter factory: each property builds a new SqlParameter on every access. A SqlParameter
	''' can belong to only one command's parameter collection, so sharing one instance across the
	''' insert, update and delete commands would fail when it is added a second time.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Size 0 on Int and DateTime parameters leaves the length to the fixed-size SQL type.
		''' </summary>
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
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Hora As SqlParameter
			Get
				Return New SqlParameter("@Hora", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		''' <summary>
		''' The five text parameters and Firma are VarChar with size 20, so a longer value set on
		''' the entity is sized against this limit when sent to the procedure.
		''' </summary>
		Public Shared ReadOnly Property Termocupla1 As SqlParameter
			Get
				Return New SqlParameter("@Termocupla1", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Termocupla2 As SqlParameter
			Get
				Return New SqlParameter("@Termocupla2", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Termocupla3 As SqlParameter
			Get
				Return New SqlParameter("@Termocupla3", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Termocupla4 As SqlParameter
			Get
				Return New SqlParameter("@Termocupla4", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Termocupla5 As SqlParameter
			Get
				Return New SqlParameter("@Termocupla5", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Firma As SqlParameter
			Get
				Return New SqlParameter("@Firma", SqlDbType.VarChar, 20)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names used as keys into the row, passed to every Get/Set call and to
	''' SourceColumn on the command parameters.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Hora As String = "Hora"
		Public Const Termocupla1 As String = "Termocupla1"
		Public Const Termocupla2 As String = "Termocupla2"
		Public Const Termocupla3 As String = "Termocupla3"
		Public Const Termocupla4 As String = "Termocupla4"
		Public Const Termocupla5 As String = "Termocupla5"
		Public Const Firma As String = "Firma"

		''' <summary>
		''' Translates a column name into the matching property name. For example,
		''' ToPropertyName("Termocupla3") returns "Termocupla3", because each column maps to the
		''' property constant of the same name.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The shared table is filled on the first call only and reused by every later call
			' from any instance.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _DetallesControlTemperaturaInyectora.PropertyNames.Id
				ht(Consecutivo) = _DetallesControlTemperaturaInyectora.PropertyNames.Consecutivo
				ht(Fecha) = _DetallesControlTemperaturaInyectora.PropertyNames.Fecha
				ht(Hora) = _DetallesControlTemperaturaInyectora.PropertyNames.Hora
				ht(Termocupla1) = _DetallesControlTemperaturaInyectora.PropertyNames.Termocupla1
				ht(Termocupla2) = _DetallesControlTemperaturaInyectora.PropertyNames.Termocupla2
				ht(Termocupla3) = _DetallesControlTemperaturaInyectora.PropertyNames.Termocupla3
				ht(Termocupla4) = _DetallesControlTemperaturaInyectora.PropertyNames.Termocupla4
				ht(Termocupla5) = _DetallesControlTemperaturaInyectora.PropertyNames.Termocupla5
				ht(Firma) = _DetallesControlTemperaturaInyectora.PropertyNames.Firma

			End If
			
			' A Hashtable lookup on a key that is not present yields Nothing, so an unknown or
			' differently cased name such as "fecha" returns Nothing rather than throwing.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared lookup table, column name to property name, built lazily by ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names of the typed accessors. Every constant here matches its ColumnNames
	''' counterpart, so the two mappings are inverses.
	''' </summary>
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Hora As String = "Hora"
		Public Const Termocupla1 As String = "Termocupla1"
		Public Const Termocupla2 As String = "Termocupla2"
		Public Const Termocupla3 As String = "Termocupla3"
		Public Const Termocupla4 As String = "Termocupla4"
		Public Const Termocupla5 As String = "Termocupla5"
		Public Const Firma As String = "Firma"

		''' <summary>
		''' Translates a property name into its column name. For example, ToColumnName("Firma")
		''' returns "Firma", and an unknown name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _DetallesControlTemperaturaInyectora.ColumnNames.Id
				ht(Consecutivo) = _DetallesControlTemperaturaInyectora.ColumnNames.Consecutivo
				ht(Fecha) = _DetallesControlTemperaturaInyectora.ColumnNames.Fecha
				ht(Hora) = _DetallesControlTemperaturaInyectora.ColumnNames.Hora
				ht(Termocupla1) = _DetallesControlTemperaturaInyectora.ColumnNames.Termocupla1
				ht(Termocupla2) = _DetallesControlTemperaturaInyectora.ColumnNames.Termocupla2
				ht(Termocupla3) = _DetallesControlTemperaturaInyectora.ColumnNames.Termocupla3
				ht(Termocupla4) = _DetallesControlTemperaturaInyectora.ColumnNames.Termocupla4
				ht(Termocupla5) = _DetallesControlTemperaturaInyectora.ColumnNames.Termocupla5
				ht(Firma) = _DetallesControlTemperaturaInyectora.ColumnNames.Firma

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' This table is separate from the one in ColumnNames and is built on the first
		''' ToColumnName call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing				
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the string-typed accessors, each the property name with an "s_" prefix, such as
	''' "s_Hora" for Hora.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"
		Public Const Hora As String = "s_Hora"
		Public Const Termocupla1 As String = "s_Termocupla1"
		Public Const Termocupla2 As String = "s_Termocupla2"
		Public Const Termocupla3 As String = "s_Termocupla3"
		Public Const Termocupla4 As String = "s_Termocupla4"
		Public Const Termocupla5 As String = "s_Termocupla5"
		Public Const Firma As String = "s_Firma"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessors read and write the current row through the base class's typed getters
		''' and setters. They are Overridable, so a subclass can intercept every read or write of a
		''' column, including the writes made by the s_ setters below.
		''' </summary>
		Public Overridable Property Id As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Consecutivo As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Consecutivo, Value)
			End Set
		End Property

		''' <summary>
		''' Fecha and Hora are both stored as DateTime columns and go through the same DateTime
		''' getter and setter.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Hora As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Hora)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Hora, Value)
			End Set
		End Property

		''' <summary>
		''' The five text columns and Firma are plain strings. Their s_ counterparts add the
		''' empty-string-to-null rule on top of these.
		''' </summary>
		Public Overridable Property Termocupla1 As String
			Get
				Return MyBase.GetString(ColumnNames.Termocupla1)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Termocupla1, Value)
			End Set
		End Property

		Public Overridable Property Termocupla2 As String
			Get
				Return MyBase.GetString(ColumnNames.Termocupla2)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Termocupla2, Value)
			End Set
		End Property

		Public Overridable Property Termocupla3 As String
			Get
				Return MyBase.GetString(ColumnNames.Termocupla3)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Termocupla3, Value)
			End Set
		End Property

		Public Overridable Property Termocupla4 As String
			Get
				Return MyBase.GetString(ColumnNames.Termocupla4)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Termocupla4, Value)
			End Set
		End Property

		Public Overridable Property Termocupla5 As String
			Get
				Return MyBase.GetString(ColumnNames.Termocupla5)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Termocupla5, Value)
			End Set
		End Property

		Public Overridable Property Firma As String
			Get
				Return MyBase.GetString(ColumnNames.Firma)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Firma, Value)
			End Set
		End Property


	#End Region	

	#Region "String Properties" 

		''' <summary>
		''' The string form of Id maps a null column to an empty string on read, and an empty string
		''' to a null column on write, so a text box can round-trip a missing value.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				' The null check comes first so the integer conversion is never attempted on a
				' null column.
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' VB string equality treats Nothing as equal to String.Empty, so assigning either
				' Nothing or "" stores a database null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' The converted value is written back through the Overridable Id property
					' rather than straight to the column, so a subclass override of Id sees the
					' change. For example, assigning "42" ends in Me.Id = the integer the
					' conversion returns.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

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
					Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null and empty rule as s_Id, but using the DateTime-as-string conversion. Assigning
		''' "" clears Fecha to null, and any other text is converted and then stored through Fecha.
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Hora As String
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
					Me.Hora = MyBase.SetDateTimeAsString(ColumnNames.Hora, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' For text columns the conversion is string-to-string. The null check still matters,
		''' because it makes a database null read as "" instead of going through GetStringAsString.
		''' </summary>
		Public Overridable Property s_Termocupla1 As String
			Get
				If Me.IsColumnNull(ColumnNames.Termocupla1) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Termocupla1)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Termocupla1)
				Else
					Me.Termocupla1 = MyBase.SetStringAsString(ColumnNames.Termocupla1, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Termocupla2 As String
			Get
				If Me.IsColumnNull(ColumnNames.Termocupla2) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Termocupla2)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Termocupla2)
				Else
					Me.Termocupla2 = MyBase.SetStringAsString(ColumnNames.Termocupla2, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Termocupla3 As String
			Get
				If Me.IsColumnNull(ColumnNames.Termocupla3) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Termocupla3)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Termocupla3)
				Else
					Me.Termocupla3 = MyBase.SetStringAsString(ColumnNames.Termocupla3, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Termocupla4 As String
			Get
				If Me.IsColumnNull(ColumnNames.Termocupla4) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Termocupla4)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Termocupla4)
				Else
					Me.Termocupla4 = MyBase.SetStringAsString(ColumnNames.Termocupla4, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Termocupla5 As String
			Get
				If Me.IsColumnNull(ColumnNames.Termocupla5) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Termocupla5)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Termocupla5)
				Else
					Me.Termocupla5 = MyBase.SetStringAsString(ColumnNames.Termocupla5, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Firma follows the same pattern. An empty signature is stored as a database null, never
		''' as an empty string.
		''' </summary>
		Public Overridable Property s_Firma As String
			Get
				If Me.IsColumnNull(ColumnNames.Firma) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Firma)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Firma)
				Else
					Me.Firma = MyBase.SetStringAsString(ColumnNames.Firma, Value)
				End If
			End Set
		End Property


	#End Region  
	
	#Region "Where Clause"
	''' <summary>
	''' Lazily creates the entity's WhereClause on first access. After that, the same instance is
	''' returned until FlushData sets the field back to Nothing.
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
    ''' Cached where clause for this entity. It is cleared by FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
	
	''' <summary>
	''' Builds filter conditions for this entity's query. The column-named properties cache one
	''' WhereParameter per column, while TearOff hands out a new, separately registered parameter on
	''' every access.
	''' </summary>
	Public Class WhereClause
        	
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		
		''' <summary>
		''' Creates the tear-off helper once per clause and reuses it. Only the helper object is
		''' cached; each of its properties still creates a new parameter.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffWhereParameter = Nothing
    
 		''' <summary>
 		''' Every property getter here has a side effect. Reading it builds a WhereParameter and
 		''' adds it to the entity's query, so the same column can be filtered twice, for example a
 		''' lower and an upper bound on Fecha.
 		''' </summary>
 		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					' The parameter starts with the Equal operand, and it is registered on the
					' query before it is returned, so merely reading the property adds a
					' condition.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Hora() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Hora, Parameters.Hora, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Termocupla1() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Termocupla1, Parameters.Termocupla1, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Termocupla2() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Termocupla2, Parameters.Termocupla2, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Termocupla3() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Termocupla3, Parameters.Termocupla3, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Termocupla4() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Termocupla4, Parameters.Termocupla4, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Termocupla5() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Termocupla5, Parameters.Termocupla5, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Firma() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Firma, Parameters.Firma, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' Clears both halves of the filter state. The cached per-column parameters are set to
		''' Nothing, and the query's registered where parameters are flushed.
		''' </summary>
		Public Sub WhereClauseReset()

		Me._Id_W = Nothing
		Me._Consecutivo_W = Nothing
		Me._Fecha_W = Nothing
		Me._Hora_W = Nothing
		Me._Termocupla1_W = Nothing
		Me._Termocupla2_W = Nothing
		Me._Termocupla3_W = Nothing
		Me._Termocupla4_W = Nothing
		Me._Termocupla5_W = Nothing
		Me._Firma_W = Nothing
			' Both steps are needed. Clearing only the cache would leave the old conditions in the
			' query, and flushing only the query would leave the cached properties returning
			' parameters no longer attached to it.
			Me._entity.Query.FlushWhereParameters()
	
		End Sub
	
		''' <summary>
		''' Per-column cache. Each field holds the one WhereParameter that the matching property
		''' created through TearOff, or Nothing until the first access after a reset.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Hora_W As WhereParameter = Nothing
		Private _Termocupla1_W As WhereParameter = Nothing
		Private _Termocupla2_W As WhereParameter = Nothing
		Private _Termocupla3_W As WhereParameter = Nothing
		Private _Termocupla4_W As WhereParameter = Nothing
		Private _Termocupla5_W As WhereParameter = Nothing
		Private _Firma_W As WhereParameter = Nothing

			''' <summary>
			''' On first access this creates and registers one Id condition through TearOff. Later
			''' accesses return that same object, so setting its value twice changes one condition
			''' rather than adding a second.
			''' </summary>
			Public ReadOnly Property Id() As WhereParameter 
			Get
				If Me._Id_W Is Nothing Then
					Me._Id_W = TearOff.Id
				End If
				Return Me._Id_W
			End Get
		End Property

			Public ReadOnly Property Consecutivo() As WhereParameter 
			Get
				If Me._Consecutivo_W Is Nothing Then
					Me._Consecutivo_W = TearOff.Consecutivo
				End If
				Return Me._Consecutivo_W
			End Get
		End Property

			Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If Me._Fecha_W Is Nothing Then
					Me._Fecha_W = TearOff.Fecha
				End If
				Return Me._Fecha_W
			End Get
		End Property

			Public ReadOnly Property Hora() As WhereParameter 
			Get
				If Me._Hora_W Is Nothing Then
					Me._Hora_W = TearOff.Hora
				End If
				Return Me._Hora_W
			End Get
		End Property

			Public ReadOnly Property Termocupla1() As WhereParameter 
			Get
				If Me._Termocupla1_W Is Nothing Then
					Me._Termocupla1_W = TearOff.Termocupla1
				End If
				Return Me._Termocupla1_W
			End Get
		End Property

			Public ReadOnly Property Termocupla2() As WhereParameter 
			Get
				If Me._Termocupla2_W Is Nothing Then
					Me._Termocupla2_W = TearOff.Termocupla2
				End If
				Return Me._Termocupla2_W
			End Get
		End Property

			Public ReadOnly Property Termocupla3() As WhereParameter 
			Get
				If Me._Termocupla3_W Is Nothing Then
					Me._Termocupla3_W = TearOff.Termocupla3
				End If
				Return Me._Termocupla3_W
			End Get
		End Property

			Public ReadOnly Property Termocupla4() As WhereParameter 
			Get
				If Me._Termocupla4_W Is Nothing Then
					Me._Termocupla4_W = TearOff.Termocupla4
				End If
				Return Me._Termocupla4_W
			End Get
		End Property

			Public ReadOnly Property Termocupla5() As WhereParameter 
			Get
				If Me._Termocupla5_W Is Nothing Then
					Me._Termocupla5_W = TearOff.Termocupla5
				End If
				Return Me._Termocupla5_W
			End Get
		End Property

			Public ReadOnly Property Firma() As WhereParameter 
			Get
				If Me._Firma_W Is Nothing Then
					Me._Firma_W = TearOff.Firma
				End If
				Return Me._Firma_W
			End Get
		End Property


		Private _entity As BusinessEntity
    End Class	

	''' <summary>
	''' Lazily creates the AggregateClause, in the same way Where creates its clause. FlushData
	''' discards it.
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
	
	''' <summary>
	''' Builds aggregate expressions for this entity's query. The structure mirrors WhereClause:
	''' cached per-column parameters, a tear-off helper for extra ones, and a reset method.
	''' </summary>
	Public Class AggregateClause
		
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub		
		
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffAggregateParameter = Nothing
    
 		''' <summary>
 		''' Each property getter builds an AggregateParameter for its column and registers it on the
 		''' entity's query as a side effect of being read.
 		''' </summary>
 		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Id() As AggregateParameter
				Get
					' Unlike the where parameters, no operand is given here. The parameter pairs
					' only the column name with its typed SqlParameter.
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

			Public ReadOnly Property Hora() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Hora, Parameters.Hora)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Termocupla1() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Termocupla1, Parameters.Termocupla1)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Termocupla2() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Termocupla2, Parameters.Termocupla2)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Termocupla3() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Termocupla3, Parameters.Termocupla3)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Termocupla4() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Termocupla4, Parameters.Termocupla4)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Termocupla5() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Termocupla5, Parameters.Termocupla5)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Firma() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Firma, Parameters.Firma)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' Clears the cached aggregate parameters and flushes the aggregates registered on the
		''' query. Both are needed for the same reason as in WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		Me._Id_W = Nothing
		Me._Consecutivo_W = Nothing
		Me._Fecha_W = Nothing
		Me._Hora_W = Nothing
		Me._Termocupla1_W = Nothing
		Me._Termocupla2_W = Nothing
		Me._Termocupla3_W = Nothing
		Me._Termocupla4_W = Nothing
		Me._Termocupla5_W = Nothing
		Me._Firma_W = Nothing
			Me._entity.Query.FlushAggregateParameters()
	
		End Sub
		
		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Hora_W As AggregateParameter = Nothing
		Private _Termocupla1_W As AggregateParameter = Nothing
		Private _Termocupla2_W As AggregateParameter = Nothing
		Private _Termocupla3_W As AggregateParameter = Nothing
		Private _Termocupla4_W As AggregateParameter = Nothing
		Private _Termocupla5_W As AggregateParameter = Nothing
		Private _Firma_W As AggregateParameter = Nothing


			''' <summary>
			''' Creates and registers an Id aggregate once, then keeps returning the same object
			''' until AggregateClauseReset runs.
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

			Public ReadOnly Property Termocupla1() As AggregateParameter 
				Get
					If _Termocupla1_W Is Nothing Then
						_Termocupla1_W = TearOff.Termocupla1
					End If
					Return _Termocupla1_W
				End Get
			End Property

			Public ReadOnly Property Termocupla2() As AggregateParameter 
				Get
					If _Termocupla2_W Is Nothing Then
						_Termocupla2_W = TearOff.Termocupla2
					End If
					Return _Termocupla2_W
				End Get
			End Property

			Public ReadOnly Property Termocupla3() As AggregateParameter 
				Get
					If _Termocupla3_W Is Nothing Then
						_Termocupla3_W = TearOff.Termocupla3
					End If
					Return _Termocupla3_W
				End Get
			End Property

			Public ReadOnly Property Termocupla4() As AggregateParameter 
				Get
					If _Termocupla4_W Is Nothing Then
						_Termocupla4_W = TearOff.Termocupla4
					End If
					Return _Termocupla4_W
				End Get
			End Property

			Public ReadOnly Property Termocupla5() As AggregateParameter 
				Get
					If _Termocupla5_W Is Nothing Then
						_Termocupla5_W = TearOff.Termocupla5
					End If
					Return _Termocupla5_W
				End Get
			End Property

			Public ReadOnly Property Firma() As AggregateParameter 
				Get
					If _Firma_W Is Nothing Then
						_Firma_W = TearOff.Firma
					End If
					Return _Firma_W
				End Get
			End Property


		''' <summary>
		''' The entity whose query receives every parameter that this clause and its tear-off
		''' create.
		''' </summary>
		Private _entity As BusinessEntity
    End Class		


	#End Region	


	#Region "IDbCommand Interfaces - Private"

	''' <summary>
	''' Builds the insert command for the Insert procedure with all ten column parameters bound to
	''' the current row values. Id is the only one switched to output.
	''' </summary>
	Overrides Protected Function GetInsertCommand() As IDbCommand
	
		Dim cmd as SqlCommand = new SqlCommand

		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesControlTemperaturaInyectoraInsert]"
		CreateParameters(cmd)

		Dim p As SqlParameter
		' Parameters.Id is read here only for its name, "@Id", to find the instance that
		' CreateParameters already added. The new SqlParameter it builds is not added to the
		' command.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		' As an output parameter, Id receives the value the Insert procedure assigns. Its
		' SourceColumn of Id tells a data adapter which row column that value belongs to.
		p.Direction = ParameterDirection.Output

		Return cmd

	End Function
	
	''' <summary>
	''' The update command passes every column, Id included, as an input taken from the row's
	''' current values. The Update procedure therefore gets the key and all new values together.
	''' </summary>
	Overrides Protected Function GetUpdateCommand() As IDbCommand
	
		Dim cmd as SqlCommand = new SqlCommand
		
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesControlTemperaturaInyectoraUpdate]"
		CreateParameters(cmd)
		
		Return cmd
	
	End Function	
	
	''' <summary>
	''' The delete command binds only the key, because the Delete procedure identifies the row by Id
	''' alone.
	''' </summary>
	Overrides Protected Function GetDeleteCommand() As IDbCommand

	
		Dim cmd as SqlCommand = new SqlCommand
		
		Dim p As SqlParameter 
		
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesControlTemperaturaInyectoraDelete]"
		' The Id comes from the Current row version, matching the other commands.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current


		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column, in a fixed order, to the given command. Each parameter is
	''' linked to its row column and to the Current row version, so an adapter fills the values from
	''' each changed row as it runs the command.
	''' </summary>
	Private Sub CreateParameters(cmd as SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		' The Current version carries the edited values. For a row changed from Consecutivo 5 to
		' 6, the update procedure receives 6.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Hora)
		p.SourceColumn = ColumnNames.Hora
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Termocupla1)
		p.SourceColumn = ColumnNames.Termocupla1
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Termocupla2)
		p.SourceColumn = ColumnNames.Termocupla2
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Termocupla3)
		p.SourceColumn = ColumnNames.Termocupla3
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Termocupla4)
		p.SourceColumn = ColumnNames.Termocupla4
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Termocupla5)
		p.SourceColumn = ColumnNames.Termocupla5
		p.SourceVersion = DataRowVersion.Current

		' Firma is added last. The insert command's output setting depends on "@Id" having been
		' added first, under exactly that name.
		p = cmd.Parameters.Add(Parameters.Firma)
		p.SourceColumn = ColumnNames.Firma
		p.SourceVersion = DataRowVersion.Current


	End Sub
	
	#End Region	
	

End Class
