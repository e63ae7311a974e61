' Maps rows of the DetallesOrdenProduccionInyeccion table onto a dOOdads SqlClientEntity, with
' typed and string accessors for the five columns Id, Consecutivo, Fecha, Cantidad and Cedula.
' Loads go through stored procedures whose names are built from SchemaStoredProcedure. Inserts,
' updates and deletes use commands whose parameters are bound to DataRow columns by name. The
' Where and Aggregate properties hand out lazily created clause objects, which register
' WhereParameter and AggregateParameter instances on the entity's Query as their properties are
' read. FlushData drops both clause objects, so the next access builds fresh ones, and the class
' is MustInherit, so it is used through a concrete subclass.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

Public MustInherit Class _DetallesOrdenProduccionInyeccion
	Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName both name the table and are set in the constructor, so the base
	''' class has them before any load or save on the instance.
	''' </summary>
	Public Sub New() 
		Me.QuerySource = "DetallesOrdenProduccionInyeccion"
		Me.MappingName = "DetallesOrdenProduccionInyeccion"
	End Sub

	''' <summary>
	''' Only delegates to the base AddNew, so a new row gets no column defaults from this class.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
			
	End Sub
	
	''' <summary>
	''' The clause references are cleared before the base flush, so a later Where or Aggregate
	''' access builds a new clause object instead of returning the cached parameters of the old one.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	
	''' <summary>
	''' Passes Nothing as the parameter list because this call binds no arguments. The procedure
	''' name is the schema prefix plus a fixed name inside square brackets, and the Boolean comes
	''' straight from LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parameters As ListDictionary = Nothing
		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesOrdenProduccionInyeccionLoadAll]", parameters, CommandType.StoredProcedure)
		
	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		parameters.Add(_DetallesOrdenProduccionInyeccion.Parameters.Id, Id)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesOrdenProduccionInyeccionLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function


	#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every read, because an ADO.NET SqlParameter can
	''' belong to only one parameter collection at a time. The commands and the where and aggregate
	''' tear-offs therefore each get their own instance. Size 0 leaves the fixed-size types at their
	''' natural size, while Cedula is capped at 20 characters.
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
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cantidad As SqlParameter
			Get
				Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cedula As SqlParameter
			Get
				Return New SqlParameter("@Cedula", SqlDbType.VarChar, 20)
			End Get
		End Property
		
	End Class
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Each column name here is the same text as its property name, so the lookup tables below map
	''' every name to itself.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Cantidad As String = "Cantidad"
		Public Const Cedula As String = "Cedula"

		''' <summary>
		''' Builds the table on the first call and reuses it afterwards. A name not in the table
		''' yields Nothing, because a missing Hashtable key returns Nothing and CType passes it
		''' through. For example, ToPropertyName("Cedula") returns "Cedula", while
		''' ToPropertyName("cedula") returns Nothing, since the default Hashtable key comparison is
		''' case-sensitive.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Id) = _DetallesOrdenProduccionInyeccion.PropertyNames.Id
				ht(Consecutivo) = _DetallesOrdenProduccionInyeccion.PropertyNames.Consecutivo
				ht(Fecha) = _DetallesOrdenProduccionInyeccion.PropertyNames.Fecha
				ht(Cantidad) = _DetallesOrdenProduccionInyeccion.PropertyNames.Cantidad
				ht(Cedula) = _DetallesOrdenProduccionInyeccion.PropertyNames.Cedula

			End If
			
			Return CType(ht(columnName), String)

		End Function
		
		''' <summary>
		''' Shared by every instance and filled only on the first call to ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
	End Class	
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Cantidad As String = "Cantidad"
		Public Const Cedula As String = "Cedula"

		''' <summary>
		''' Mirrors ToPropertyName: the table is filled lazily on first use, and an unknown or
		''' differently cased name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Id) = _DetallesOrdenProduccionInyeccion.ColumnNames.Id
				ht(Consecutivo) = _DetallesOrdenProduccionInyeccion.ColumnNames.Consecutivo
				ht(Fecha) = _DetallesOrdenProduccionInyeccion.ColumnNames.Fecha
				ht(Cantidad) = _DetallesOrdenProduccionInyeccion.ColumnNames.Cantidad
				ht(Cedula) = _DetallesOrdenProduccionInyeccion.ColumnNames.Cedula

			End If
			
			Return CType(ht(propertyName), String)

		End Function
		
		Shared Private ht As Hashtable = Nothing		
		
	End Class	
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' These names match the s_ properties below, which expose each column as text and use an empty
	''' string for null.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"
		Public Const Cantidad As String = "s_Cantidad"
		Public Const Cedula As String = "s_Cedula"

	End Class	
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' The typed accessors read and write the current row through the base class by column
		''' name. To see whether a column is null, read the s_ form instead, which returns an empty
		''' string in that case.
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

		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Cantidad As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Cantidad)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Cantidad, Value)
			End Set
		End Property

		Public Overridable Property Cedula As String
			Get
				Return MyBase.GetString(ColumnNames.Cedula)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Cedula, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' Checks for null first, so a null Id reads as an empty string rather than going through
		''' GetIntegerAsString.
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
				' In VB a Nothing string compares equal to String.Empty, so assigning either "" or
				' Nothing nulls the column. Any other text goes to SetIntegerAsString, and the
				' value it returns is then written through the typed Id property, so that setter
				' runs too. For example, setting s_Id to "" and reading it back gives "".
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else					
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
				' Same rule as s_Id: "" or Nothing marks Consecutivo null, and anything else is
				' converted by the base class and stored through the typed property.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else					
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
					' Converting the text is left entirely to SetDateTimeAsString; this setter
					' only chooses between null and a value.
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Cantidad As String
			Get
				If Me.IsColumnNull(ColumnNames.Cantidad) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Cantidad)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cantidad)
				Else					
					' Conversion of the text to Decimal happens in SetDecimalAsString, and its
					' result is stored through the Cantidad property.
					Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Cedula As String
			Get
				If Me.IsColumnNull(ColumnNames.Cedula) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Cedula)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Cedula)
				Else					
					' Even for a string column, empty text becomes null rather than being stored
					' as an empty string.
					Me.Cedula = MyBase.SetStringAsString(ColumnNames.Cedula, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Holds one cached WhereParameter per column for the entity passed in; the Where property
    ''' below supplies that entity.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created once per clause and reused. Unlike the cached properties further down, each of
        ''' its members registers a new condition on every read.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffWhereParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

        #Region "WhereParameter TearOff's"
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					' Every read builds a new equality condition on Id and appends it to the
					' entity's Query, so reading this property twice adds two separate conditions
					' on the column.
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

			Public ReadOnly Property Cantidad() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cedula() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cedula, Parameters.Cedula, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference used to reach the owning entity's Query.
			''' </summary>
			Private _clause as WhereClause
        End Class
        #End Region	
	
		''' <summary>
		''' Goes through TearOff.Id only the first time. Repeated use of Where.Id therefore refers
		''' to a single registered condition until WhereClauseReset clears the cache.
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

		Public ReadOnly Property Cantidad() As WhereParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
			End Get
		End Property

		Public ReadOnly Property Cedula() As WhereParameter 
			Get
				If _Cedula_W Is Nothing Then
					_Cedula_W = TearOff.Cedula
				End If
				Return _Cedula_W
			End Get
		End Property

		Private _Id_W As WhereParameter = Nothing
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Cantidad_W As WhereParameter = Nothing
		Private _Cedula_W As WhereParameter = Nothing

		''' <summary>
		''' Clears the cached parameters and also flushes the Query's where list, so both start
		''' empty. Clearing only the cache would leave the old conditions registered in the Query.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Cantidad_W = Nothing
		_Cedula_W = Nothing
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose Query receives every parameter this clause registers.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class	

    ''' <summary>
    ''' Created on first access and kept until FlushData sets the field back to Nothing.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = new WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

    Private _whereClause As WhereClause = nothing
    #End Region  
    
	#Region "Aggregate Clause"
    ''' <summary>
    ''' Uses the same caching and tear-off scheme as WhereClause, but its parameters carry no
    ''' operand and go into the Query's aggregate list.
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

        #Region "Aggregate Parameter TearOff's"
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
		
		
			Public ReadOnly Property Id() As AggregateParameter
				Get
					' Each read appends a new aggregate parameter for Id to the Query, just as the
					' where tear-offs append conditions.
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

			Public ReadOnly Property Cantidad() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad, Parameters.Cantidad)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cedula() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cedula, Parameters.Cedula)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
        End Class
        #End Region	
	
		''' <summary>
		''' Cached, so repeated use of Aggregate.Id refers to one registered parameter until
		''' AggregateClauseReset.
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

		Public ReadOnly Property Cantidad() As AggregateParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
			End Get
		End Property

		Public ReadOnly Property Cedula() As AggregateParameter 
			Get
				If _Cedula_W Is Nothing Then
					_Cedula_W = TearOff.Cedula
				End If
				Return _Cedula_W
			End Get
		End Property

		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Cantidad_W As AggregateParameter = Nothing
		Private _Cedula_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cache and the Query's aggregate list together, for the same reason as
		''' WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Cantidad_W = Nothing
		_Cedula_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	

    ''' <summary>
    ''' Lazily created, and reset to Nothing by FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = new AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    Private _aggregateClause As AggregateClause = nothing
    #End Region  
	
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesOrdenProduccionInyeccionInsert]"

		Me.CreateParameters(cmd)

		Dim p As SqlParameter
		p = cmd.Parameters(_DetallesOrdenProduccionInyeccion.Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output

		Return cmd
	
	End Function

	Protected Overrides Function GetUpdateCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesOrdenProduccionInyeccionUpdate]"
		
        Me.CreateParameters(cmd)
    
		Return cmd

	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesOrdenProduccionInyeccionDelete]"

		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Each parameter is tied to its column through SourceColumn and reads the row's Current
	''' version, so the command takes its values from the row being saved. Every read of Parameters
	''' returns a new SqlParameter, so calling this for several commands never shares one parameter
	''' between two collections.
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

		p = cmd.Parameters.Add(Parameters.Cantidad)
		p.SourceColumn = ColumnNames.Cantidad
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cedula)
		p.SourceColumn = ColumnNames.Cedula
		p.SourceVersion = DataRowVersion.Current

	End Sub

End Class
