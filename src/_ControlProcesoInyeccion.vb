' Maps rows of the ControlProcesoInyeccion table, keyed by the integer Consecutivo, onto a dOOdads
' SqlClientEntity. Loads run the LoadAll and LoadByPrimaryKey stored procedures, and saves run
' insert, update and delete procedures whose commands are built at the end. Every column appears
' in parallel lists that must stay in step: SqlParameter factories in Parameters, name constants
' in ColumnNames, PropertyNames and StringPropertyNames, typed properties and null-aware string
' properties. Dynamic queries are built through the lazily created Where and Aggregate objects,
' which register parameters on the entity's Query, and FlushData drops both. The insert marks the
' key as output, the update sends every column and the delete sends only the key, each bound to
' row columns through SourceColumn.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads


''' <summary>
''' MustInherit, so it is used only through a derived class, which inherits the loaders, properties
''' and command builders defined here.
''' </summary>
Public MustInherit Class _ControlProcesoInyeccion
	Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName get the same table name, so dynamic queries and saved rows refer
	''' to one object.
	''' </summary>
	Public Sub New() 
		Me.QuerySource = "ControlProcesoInyeccion"
		Me.MappingName = "ControlProcesoInyeccion"
	End Sub

	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Clearing the clause references before the base flush means the next Where or Aggregate
	''' access builds a new clause with empty caches, instead of handing back parameters cached for
	''' the data being flushed.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
	''' <summary>
	''' Runs the LoadAll procedure with Nothing as the parameter list rather than an empty
	''' dictionary, and returns whatever LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parameters As ListDictionary = Nothing
		
		
    	' The procedure name is the SchemaStoredProcedure prefix plus the fixed name, with the
    	' whole string wrapped in one pair of brackets.
    	Return MyBase.LoadFromSql("[" +  Me.SchemaStoredProcedure + "proc_ControlProcesoInyeccionLoadAll]", parameters)
		
	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The dictionary key is a fresh SqlParameter that carries the name and type, and the
		' entry's value is the key to search for.
		parameters.Add(_ControlProcesoInyeccion.Parameters.Consecutivo, Consecutivo)

		Return MyBase.LoadFromSql("[" +  Me.SchemaStoredProcedure + "proc_ControlProcesoInyeccionLoadByPrimaryKey]", parameters)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every read rather than keeping one. A
	''' SqlParameter can belong to only one SqlParameterCollection at a time, and CreateParameters,
	''' GetDeleteCommand and the where and aggregate parameters each need their own instance.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				' Size 0 is passed for fixed-size types such as Int, DateTime and Decimal, where
				' no length is needed.
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FechaInicio As SqlParameter
			Get
				Return New SqlParameter("@FechaInicio", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property FechaFinal As SqlParameter
			Get
				Return New SqlParameter("@FechaFinal", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property NumeroOrden As SqlParameter
			Get
				' VarChar sizes (20 here, 4000 for Observaciones) cap how much text SqlClient
				' transmits through the parameter.
				Return New SqlParameter("@NumeroOrden", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property NumeroLotePolicarbonato As SqlParameter
			Get
				Return New SqlParameter("@NumeroLotePolicarbonato", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Unidades As SqlParameter
			Get
				Return New SqlParameter("@Unidades", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Tipo As SqlParameter
			Get
				Return New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Operario As SqlParameter
			Get
				Return New SqlParameter("@Operario", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Reviso As SqlParameter
			Get
				Return New SqlParameter("@Reviso", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Aprobo As SqlParameter
			Get
				Return New SqlParameter("@Aprobo", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Observaciones As SqlParameter
			Get
				Return New SqlParameter("@Observaciones", SqlDbType.VarChar, 4000)
			End Get
		End Property

	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names. The entity's Get/Set helpers, the where and aggregate parameters and
	''' the SourceColumn bindings all use these strings, so a column rename must change the constant
	''' here.
	''' </summary>
	Public class ColumnNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const FechaInicio As String = "FechaInicio"
		Public Const FechaFinal As String = "FechaFinal"
		Public Const NumeroOrden As String = "NumeroOrden"
		Public Const NumeroLotePolicarbonato As String = "NumeroLotePolicarbonato"
		Public Const Unidades As String = "Unidades"
		Public Const Tipo As String = "Tipo"
		Public Const Operario As String = "Operario"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		Public Const Observaciones As String = "Observaciones"

		''' <summary>
		''' Both name lists hold the same strings, so a known name comes back unchanged: "Tipo"
		''' gives "Tipo". An unknown or differently cased name such as "tipo" gives Nothing, because
		''' the Hashtable compares keys case-sensitively.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled on the first call and reused by every later call.
			If ht Is Nothing Then
				
				ht = new Hashtable

				ht(Consecutivo) = ColumnNames.Consecutivo
				ht(FechaInicio) = ColumnNames.FechaInicio
				ht(FechaFinal) = ColumnNames.FechaFinal
				ht(NumeroOrden) = ColumnNames.NumeroOrden
				ht(NumeroLotePolicarbonato) = ColumnNames.NumeroLotePolicarbonato
				ht(Unidades) = ColumnNames.Unidades
				ht(Tipo) = ColumnNames.Tipo
				ht(Operario) = ColumnNames.Operario
				ht(Reviso) = ColumnNames.Reviso
				ht(Aprobo) = ColumnNames.Aprobo
				ht(Observaciones) = ColumnNames.Observaciones
	
			End If
			
			' A missing key yields Nothing from the Hashtable, and CType passes it through as a
			' null string rather than throwing.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by every instance. ColumnNames and PropertyNames each keep their own table.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property-name constants that match ColumnNames one for one, which is why ToPropertyName and
	''' ToColumnName map each known name to itself.
	''' </summary>
	Public class PropertyNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const FechaInicio As String = "FechaInicio"
		Public Const FechaFinal As String = "FechaFinal"
		Public Const NumeroOrden As String = "NumeroOrden"
		Public Const NumeroLotePolicarbonato As String = "NumeroLotePolicarbonato"
		Public Const Unidades As String = "Unidades"
		Public Const Tipo As String = "Tipo"
		Public Const Operario As String = "Operario"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		Public Const Observaciones As String = "Observaciones"

		''' <summary>
		''' Inverse of ToPropertyName with the same behavior: an exact known name returns unchanged
		''' and anything else returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
				
				ht = new Hashtable

				ht(Consecutivo) = PropertyNames.Consecutivo
				ht(FechaInicio) = PropertyNames.FechaInicio
				ht(FechaFinal) = PropertyNames.FechaFinal
				ht(NumeroOrden) = PropertyNames.NumeroOrden
				ht(NumeroLotePolicarbonato) = PropertyNames.NumeroLotePolicarbonato
				ht(Unidades) = PropertyNames.Unidades
				ht(Tipo) = PropertyNames.Tipo
				ht(Operario) = PropertyNames.Operario
				ht(Reviso) = PropertyNames.Reviso
				ht(Aprobo) = PropertyNames.Aprobo
				ht(Observaciones) = PropertyNames.Observaciones

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties below, each being the property name with an s_ prefix, for
	''' code that looks those properties up by name.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const FechaInicio As String = "s_FechaInicio"
		Public Const FechaFinal As String = "s_FechaFinal"
		Public Const NumeroOrden As String = "s_NumeroOrden"
		Public Const NumeroLotePolicarbonato As String = "s_NumeroLotePolicarbonato"
		Public Const Unidades As String = "s_Unidades"
		Public Const Tipo As String = "s_Tipo"
		Public Const Operario As String = "s_Operario"
		Public Const Reviso As String = "s_Reviso"
		Public Const Aprobo As String = "s_Aprobo"
		Public Const Observaciones As String = "s_Observaciones"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed properties read and write the current row through the base Get/Set helpers keyed
		''' by ColumnNames. What a read of a null column returns is left to the base getter, so use
		''' the s_ variant or IsColumnNull to detect nulls.
		''' </summary>
		Public Overridable Property Consecutivo As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set
				MyBase.SetInteger(ColumnNames.Consecutivo, Value)
			End Set
		End Property

		Public Overridable Property FechaInicio As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FechaInicio)
			End Get
			Set
				MyBase.SetDateTime(ColumnNames.FechaInicio, Value)
			End Set
		End Property

		Public Overridable Property FechaFinal As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FechaFinal)
			End Get
			Set
				MyBase.SetDateTime(ColumnNames.FechaFinal, Value)
			End Set
		End Property

		Public Overridable Property NumeroOrden As String
			Get
				Return MyBase.GetString(ColumnNames.NumeroOrden)
			End Get
			Set
				MyBase.SetString(ColumnNames.NumeroOrden, Value)
			End Set
		End Property

		Public Overridable Property NumeroLotePolicarbonato As String
			Get
				Return MyBase.GetString(ColumnNames.NumeroLotePolicarbonato)
			End Get
			Set
				MyBase.SetString(ColumnNames.NumeroLotePolicarbonato, Value)
			End Set
		End Property

		Public Overridable Property Unidades As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Unidades)
			End Get
			Set
				MyBase.SetDecimal(ColumnNames.Unidades, Value)
			End Set
		End Property

		Public Overridable Property Tipo As String
			Get
				Return MyBase.GetString(ColumnNames.Tipo)
			End Get
			Set
				MyBase.SetString(ColumnNames.Tipo, Value)
			End Set
		End Property

		Public Overridable Property Operario As String
			Get
				Return MyBase.GetString(ColumnNames.Operario)
			End Get
			Set
				MyBase.SetString(ColumnNames.Operario, Value)
			End Set
		End Property

		Public Overridable Property Reviso As String
			Get
				Return MyBase.GetString(ColumnNames.Reviso)
			End Get
			Set
				MyBase.SetString(ColumnNames.Reviso, Value)
			End Set
		End Property

		Public Overridable Property Aprobo As String
			Get
				Return MyBase.GetString(ColumnNames.Aprobo)
			End Get
			Set
				MyBase.SetString(ColumnNames.Aprobo, Value)
			End Set
		End Property

		Public Overridable Property Observaciones As String
			Get
				Return MyBase.GetString(ColumnNames.Observaciones)
			End Get
			Set
				MyBase.SetString(ColumnNames.Observaciones, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String properties map null to text and back: a null column reads as an empty string, and
		''' an empty string writes a null, so an empty value can never be stored through them. For
		''' example, setting s_Consecutivo to "" nulls the key column, while "17" goes through
		''' SetIntegerAsString and ends up assigned to Consecutivo.
		''' </summary>
		Public Overridable Property s_Consecutivo As String
			Get
				If Me.IsColumnNull(ColumnNames.Consecutivo) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
				End If
			End Get
			Set
				' In VB a Nothing string compares equal to String.Empty, so assigning Nothing also
				' nulls the column, while a value of spaces is passed on for conversion.
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else
					' The base helper's Integer result is assigned through the typed property, so
					' an override of Consecutivo in a derived class also runs on string writes.
					Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_FechaInicio As String
			Get
				If Me.IsColumnNull(ColumnNames.FechaInicio) Then
					Return String.Empty
				Else
					' Dates are turned into text by the base helper, and the setter sends text
					' back through SetDateTimeAsString, so both directions follow the base class's
					' conversion rules.
					Return MyBase.GetDateTimeAsString(ColumnNames.FechaInicio)
				End If
			End Get
			Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.FechaInicio)
				Else
					Me.FechaInicio = MyBase.SetDateTimeAsString(ColumnNames.FechaInicio, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_FechaFinal As String
			Get
				If Me.IsColumnNull(ColumnNames.FechaFinal) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FechaFinal)
				End If
			End Get
			Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.FechaFinal)
				Else
					Me.FechaFinal = MyBase.SetDateTimeAsString(ColumnNames.FechaFinal, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NumeroOrden As String
			Get
				If Me.IsColumnNull(ColumnNames.NumeroOrden) Then
					Return String.Empty
				Else
					' For text columns, GetStringAsString and SetStringAsString carry the value
					' through, and the only change made in this property is the null-to-empty
					' mapping.
					Return MyBase.GetStringAsString(ColumnNames.NumeroOrden)
				End If
			End Get
			Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.NumeroOrden)
				Else
					Me.NumeroOrden = MyBase.SetStringAsString(ColumnNames.NumeroOrden, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NumeroLotePolicarbonato As String
			Get
				If Me.IsColumnNull(ColumnNames.NumeroLotePolicarbonato) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NumeroLotePolicarbonato)
				End If
			End Get
			Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.NumeroLotePolicarbonato)
				Else
					Me.NumeroLotePolicarbonato = MyBase.SetStringAsString(ColumnNames.NumeroLotePolicarbonato, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Unidades As String
			Get
				If Me.IsColumnNull(ColumnNames.Unidades) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Unidades)
				End If
			End Get
			Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Unidades)
				Else
					' A non-empty value that is not a valid decimal is handed to
					' SetDecimalAsString unchecked; no validation happens in this property.
					Me.Unidades = MyBase.SetDecimalAsString(ColumnNames.Unidades, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Tipo As String
			Get
				If Me.IsColumnNull(ColumnNames.Tipo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Tipo)
				End If
			End Get
			Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Tipo)
				Else
					Me.Tipo = MyBase.SetStringAsString(ColumnNames.Tipo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Operario As String
			Get
				If Me.IsColumnNull(ColumnNames.Operario) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Operario)
				End If
			End Get
			Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Operario)
				Else
					Me.Operario = MyBase.SetStringAsString(ColumnNames.Operario, Value)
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
			Set
				If value = String.Empty Then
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
			Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Aprobo)
				Else
					Me.Aprobo = MyBase.SetStringAsString(ColumnNames.Aprobo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Observaciones As String
			Get
				If Me.IsColumnNull(ColumnNames.Observaciones) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Observaciones)
				End If
			End Get
			Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Observaciones)
				Else
					Me.Observaciones = MyBase.SetStringAsString(ColumnNames.Observaciones, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Created on the first access and kept until FlushData clears it, so every access while
    ''' building one query works on the same clause and its cached parameters.
    ''' </summary>
    Public ReadOnly Property [Where]() As WhereClause
        Get
            If (Me._whereClause Is Nothing) Then
                Me._whereClause = New WhereClause(Me)
            End If

            Return Me._whereClause
        End Get
    End Property

	''' <summary>
	''' Same lazy pattern as Where, but for aggregate parameters, which are registered with
	''' AddAggregateParameter.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If (Me._aggregateClause Is Nothing) Then
				Me._aggregateClause = New AggregateClause(Me)
			End If

			Return Me._aggregateClause
		End Get
	End Property

	''' <summary>
	''' Both start as Nothing and return to Nothing in FlushData. The two properties above are the
	''' only place they are created.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
	Private _aggregateClause As AggregateClause = Nothing
	

	''' <summary>
	''' Builds where conditions for this entity. The column properties at this level cache one
	''' WhereParameter each, while TearOff hands out a new one on every access.
	''' </summary>
	Public Class WhereClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created once per clause. It holds a back-reference to the clause so its properties can
		''' reach the owning entity's Query.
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

		''' <summary>
		''' Every property read creates a WhereParameter and adds it to the entity's Query right
		''' away. Reading TearOff.FechaInicio twice therefore adds two FechaInicio conditions, which
		''' is how one column can carry both a lower and an upper bound.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
					' Registration happens inside the getter, so merely reading the property
					' changes the query even if the returned parameter is never used.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FechaInicio() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FechaInicio, Parameters.FechaInicio)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FechaFinal() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FechaFinal, Parameters.FechaFinal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NumeroOrden() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NumeroOrden, Parameters.NumeroOrden)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NumeroLotePolicarbonato() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NumeroLotePolicarbonato, Parameters.NumeroLotePolicarbonato)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Unidades() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Unidades, Parameters.Unidades)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tipo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tipo, Parameters.Tipo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Operario() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Operario, Parameters.Operario)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Reviso() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Reviso, Parameters.Reviso)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Aprobo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Aprobo, Parameters.Aprobo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Observaciones() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Observaciones, Parameters.Observaciones)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' Goes through TearOff only on the first read, and later reads return the cached
		''' parameter. The condition is therefore registered once, however often Where.Consecutivo
		''' is used.
		''' </summary>
		Public ReadOnly Property Consecutivo() As WhereParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property

		Public ReadOnly Property FechaInicio() As WhereParameter 
			Get
				If _FechaInicio_W Is Nothing Then
					_FechaInicio_W = TearOff.FechaInicio
				End If
				Return _FechaInicio_W
			End Get
		End Property

		Public ReadOnly Property FechaFinal() As WhereParameter 
			Get
				If _FechaFinal_W Is Nothing Then
					_FechaFinal_W = TearOff.FechaFinal
				End If
				Return _FechaFinal_W
			End Get
		End Property

		Public ReadOnly Property NumeroOrden() As WhereParameter 
			Get
				If _NumeroOrden_W Is Nothing Then
					_NumeroOrden_W = TearOff.NumeroOrden
				End If
				Return _NumeroOrden_W
			End Get
		End Property

		Public ReadOnly Property NumeroLotePolicarbonato() As WhereParameter 
			Get
				If _NumeroLotePolicarbonato_W Is Nothing Then
					_NumeroLotePolicarbonato_W = TearOff.NumeroLotePolicarbonato
				End If
				Return _NumeroLotePolicarbonato_W
			End Get
		End Property

		Public ReadOnly Property Unidades() As WhereParameter 
			Get
				If _Unidades_W Is Nothing Then
					_Unidades_W = TearOff.Unidades
				End If
				Return _Unidades_W
			End Get
		End Property

		Public ReadOnly Property Tipo() As WhereParameter 
			Get
				If _Tipo_W Is Nothing Then
					_Tipo_W = TearOff.Tipo
				End If
				Return _Tipo_W
			End Get
		End Property

		Public ReadOnly Property Operario() As WhereParameter 
			Get
				If _Operario_W Is Nothing Then
					_Operario_W = TearOff.Operario
				End If
				Return _Operario_W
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

		Public ReadOnly Property Observaciones() As WhereParameter 
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property

		''' <summary>
		''' One cache per column. Nothing means the column has not been added through the cached
		''' properties since the last reset.
		''' </summary>
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _FechaInicio_W As WhereParameter = Nothing
		Private _FechaFinal_W As WhereParameter = Nothing
		Private _NumeroOrden_W As WhereParameter = Nothing
		Private _NumeroLotePolicarbonato_W As WhereParameter = Nothing
		Private _Unidades_W As WhereParameter = Nothing
		Private _Tipo_W As WhereParameter = Nothing
		Private _Operario_W As WhereParameter = Nothing
		Private _Reviso_W As WhereParameter = Nothing
		Private _Aprobo_W As WhereParameter = Nothing
		Private _Observaciones_W As WhereParameter = Nothing

		''' <summary>
		''' Both steps are needed. Clearing the caches alone would leave the old conditions in the
		''' Query. Flushing alone would let the cached properties return parameters the Query no
		''' longer holds, so values set on them later would not reach the query.
		''' </summary>
		Public Sub WhereClauseReset()

		_Consecutivo_W = Nothing
		_FechaInicio_W = Nothing
		_FechaFinal_W = Nothing
		_NumeroOrden_W = Nothing
		_NumeroLotePolicarbonato_W = Nothing
		_Unidades_W = Nothing
		_Tipo_W = Nothing
		_Operario_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
		_Observaciones_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Typed as BusinessEntity, so the clause uses only members of that base type, such as
		''' Query.
		''' </summary>
		Private _entity As BusinessEntity
	End Class

	''' <summary>
	''' Mirror of WhereClause for aggregate columns. The same cached-versus-TearOff rules apply,
	''' with AddAggregateParameter in place of AddWhereParemeter.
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

		Private _tearOff As TearOffAggregateParameter

		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		''' <summary>
		''' As with the where tear-off, each read creates and registers a new AggregateParameter, so
		''' the same column can be aggregated more than once.
		''' </summary>
		Public ReadOnly Property Consecutivo() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where		
			End Get
		End Property

		Public ReadOnly Property FechaInicio() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FechaInicio, Parameters.FechaInicio)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where		
			End Get
		End Property

		Public ReadOnly Property FechaFinal() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FechaFinal, Parameters.FechaFinal)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where		
			End Get
		End Property

		Public ReadOnly Property NumeroOrden() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NumeroOrden, Parameters.NumeroOrden)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where		
			End Get
		End Property

		Public ReadOnly Property NumeroLotePolicarbonato() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NumeroLotePolicarbonato, Parameters.NumeroLotePolicarbonato)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where		
			End Get
		End Property

		Public ReadOnly Property Unidades() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Unidades, Parameters.Unidades)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where		
			End Get
		End Property

		Public ReadOnly Property Tipo() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tipo, Parameters.Tipo)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where		
			End Get
		End Property

		Public ReadOnly Property Operario() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Operario, Parameters.Operario)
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

		Public ReadOnly Property Observaciones() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Observaciones, Parameters.Observaciones)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where		
			End Get
		End Property


			Private _clause as AggregateClause
		End Class
		
		
		''' <summary>
		''' Cached on the first read, so repeated use of Aggregate.Consecutivo registers it once.
		''' </summary>
		Public ReadOnly Property Consecutivo() As AggregateParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property

		Public ReadOnly Property FechaInicio() As AggregateParameter 
			Get
				If _FechaInicio_W Is Nothing Then
					_FechaInicio_W = TearOff.FechaInicio
				End If
				Return _FechaInicio_W
			End Get
		End Property

		Public ReadOnly Property FechaFinal() As AggregateParameter 
			Get
				If _FechaFinal_W Is Nothing Then
					_FechaFinal_W = TearOff.FechaFinal
				End If
				Return _FechaFinal_W
			End Get
		End Property

		Public ReadOnly Property NumeroOrden() As AggregateParameter 
			Get
				If _NumeroOrden_W Is Nothing Then
					_NumeroOrden_W = TearOff.NumeroOrden
				End If
				Return _NumeroOrden_W
			End Get
		End Property

		Public ReadOnly Property NumeroLotePolicarbonato() As AggregateParameter 
			Get
				If _NumeroLotePolicarbonato_W Is Nothing Then
					_NumeroLotePolicarbonato_W = TearOff.NumeroLotePolicarbonato
				End If
				Return _NumeroLotePolicarbonato_W
			End Get
		End Property

		Public ReadOnly Property Unidades() As AggregateParameter 
			Get
				If _Unidades_W Is Nothing Then
					_Unidades_W = TearOff.Unidades
				End If
				Return _Unidades_W
			End Get
		End Property

		Public ReadOnly Property Tipo() As AggregateParameter 
			Get
				If _Tipo_W Is Nothing Then
					_Tipo_W = TearOff.Tipo
				End If
				Return _Tipo_W
			End Get
		End Property

		Public ReadOnly Property Operario() As AggregateParameter 
			Get
				If _Operario_W Is Nothing Then
					_Operario_W = TearOff.Operario
				End If
				Return _Operario_W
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

		Public ReadOnly Property Observaciones() As AggregateParameter 
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property

		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _FechaInicio_W As AggregateParameter = Nothing
		Private _FechaFinal_W As AggregateParameter = Nothing
		Private _NumeroOrden_W As AggregateParameter = Nothing
		Private _NumeroLotePolicarbonato_W As AggregateParameter = Nothing
		Private _Unidades_W As AggregateParameter = Nothing
		Private _Tipo_W As AggregateParameter = Nothing
		Private _Operario_W As AggregateParameter = Nothing
		Private _Reviso_W As AggregateParameter = Nothing
		Private _Aprobo_W As AggregateParameter = Nothing
		Private _Observaciones_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the caches and the Query's aggregate parameters together, for the same reason as
		''' WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Consecutivo_W = Nothing
		_FechaInicio_W = Nothing
		_FechaFinal_W = Nothing
		_NumeroOrden_W = Nothing
		_NumeroLotePolicarbonato_W = Nothing
		_Unidades_W = Nothing
		_Tipo_W = Nothing
		_Operario_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
		_Observaciones_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
	End Class	

	#End Region	

	#Region "Query Logic"		
	''' <summary>
	''' Builds the command that runs the insert procedure, with parameters bound to the columns of
	''' the row being saved.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" +  Me.SchemaStoredProcedure + "proc_ControlProcesoInyeccionInsert]" 
	
		' All eleven parameters are added as inputs bound to Current row values before the key's
		' direction is changed below.
		Me.CreateParameters(cmd)

		Dim p As SqlParameter
		' The parameter is looked up by name. Reading Parameters.Consecutivo creates a separate
		' instance only to supply "@Consecutivo"; the one changed is the instance already in the
		' command.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		' Output lets the procedure hand back the key value, and the SourceColumn binding lets
		' that value be copied into the row's Consecutivo column after the insert.
		p.Direction = ParameterDirection.Output
		   
		Return cmd
	
	End Function
	
	''' <summary>
	''' The update sends every column, with Consecutivo left as an input, so the procedure receives
	''' the key of the row alongside its new values.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" +  Me.SchemaStoredProcedure + "proc_ControlProcesoInyeccionUpdate]" 
	
		Me.CreateParameters(cmd)
	
		Return cmd
	
	End Function	
	
	''' <summary>
	''' The delete needs only the key, so it adds just the Consecutivo parameter instead of calling
	''' CreateParameters.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" +  Me.SchemaStoredProcedure + "proc_ControlProcesoInyeccionDelete]" 
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		' Binds to the Current version of the key column, the same choice CreateParameters makes
		' for every column.
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column, each tied by SourceColumn to the column of the same name and
	''' reading its Current value. Because the command is a stored procedure, SqlClient passes these
	''' to the procedure by parameter name.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Consecutivo is added as an input here. GetInsertCommand switches it to output afterwards
		' by looking it up by name, so it must stay in this collection as @Consecutivo.
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FechaInicio)
		p.SourceColumn = ColumnNames.FechaInicio
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FechaFinal)
		p.SourceColumn = ColumnNames.FechaFinal
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NumeroOrden)
		p.SourceColumn = ColumnNames.NumeroOrden
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NumeroLotePolicarbonato)
		p.SourceColumn = ColumnNames.NumeroLotePolicarbonato
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Unidades)
		p.SourceColumn = ColumnNames.Unidades
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tipo)
		p.SourceColumn = ColumnNames.Tipo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Operario)
		p.SourceColumn = ColumnNames.Operario
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Reviso)
		p.SourceColumn = ColumnNames.Reviso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Aprobo)
		p.SourceColumn = ColumnNames.Aprobo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Observaciones)
		p.SourceColumn = ColumnNames.Observaciones
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	#End Region	
	
End Class
