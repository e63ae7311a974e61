' Maps the OrdenesCompras table onto an entity built on SqlClientEntity. Typed properties and
' their string-typed s_ twins read and write the current row through the base class, while stored
' procedures named from SchemaStoredProcedure do loading, insert, update and delete. Filters and
' aggregates go through Where and Aggregate, each created on first use, whose column properties
' build a parameter and register it on the entity's Query at the moment they are read.
' ColumnNames, PropertyNames and Parameters supply the names and SqlParameter shapes that every
' other member looks up, so renaming a column means changing all three together. FlushData drops
' both clause objects, so the next Where or Aggregate read starts from a fresh one.
#Region "Using directives"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

''' <summary>
''' Declared MustInherit, so only a derived class can be created; the constructor at the end sets
''' QuerySource and MappingName that the base class works from.
''' </summary>
Public MustInherit Class _OrdenesCompras
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Gives two ways to add an equality filter per column: TearOff properties add a new condition
    ''' on every read, while the direct properties add one on first read and then return that same
    ''' condition.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Built once per WhereClause and reused for all later reads.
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
        ''' Every property read here creates a WhereParameter and registers it at once, so reading
        ''' Consecutivo twice puts two separate conditions on that column into the query.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
		Public ReadOnly Property Consecutivo() As WhereParameter
			Get
				' The condition pairs the column name with a new SqlParameter from Parameters, so
				' no two conditions share a parameter object; the operand starts as Equal.
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo, WhereParameter.Operand.Equal)
				' Registration happens inside a getter, so any read of the property, a debugger
				' watch included, adds a condition to the query.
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

		Public ReadOnly Property Cliente() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Cliente, Parameters.Cliente, WhereParameter.Operand.Equal)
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
		''' Back-reference to the owning clause; it is the only route to the entity whose Query
		''' receives the parameters.
		''' </summary>
		Private _clause as WhereClause
        End Class
#End Region	

		''' <summary>
		''' The first read goes through TearOff and caches the result; later reads return the cached
		''' parameter without registering it again, so Where.Consecutivo names one condition until
		''' WhereClauseReset.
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

		Public ReadOnly Property Cliente() As WhereParameter 
			Get
				If _Cliente_W Is Nothing Then
					_Cliente_W = TearOff.Cliente
				End If
				Return _Cliente_W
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
	''' Nothing means the column has no cached condition yet; each field is filled by the matching
	''' property above.
	''' </summary>
	Private _Consecutivo_W As WhereParameter = Nothing
	Private _Fecha_W As WhereParameter = Nothing
	Private _Cliente_W As WhereParameter = Nothing
	Private _Reviso_W As WhereParameter = Nothing
	Private _Aprobo_W As WhereParameter = Nothing

	''' <summary>
	''' Both halves are needed: clearing only the caches leaves the old conditions in Query, and
	''' flushing only Query leaves cached parameters that later reads would return without
	''' registering them again.
	''' </summary>
	Public Sub WhereClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Cliente_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
			Me._entity.Query.FlushWhereParameters()
	
	End Sub
	
	''' <summary>
	''' Set once by the constructor; both this class and its tear-off reach Query through it.
	''' </summary>
	Private _entity As BusinessEntity
	Private _tearOff As TearOffWhereParameter
	End Class	

	''' <summary>
	''' Mirrors WhereClause for aggregate parameters, with the same tear-off and cache pattern but
	''' no operand.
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
        ''' Each read builds an AggregateParameter for its column and adds it to Query, so repeated
        ''' reads add repeated aggregates.
        ''' </summary>
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

		Public ReadOnly Property Consecutivo() As AggregateParameter
			Get
				' Unlike the where tear-off, no operand is given; only the column name and a new
				' SqlParameter are passed.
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

		Public ReadOnly Property Cliente() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cliente, Parameters.Cliente)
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

		''' <summary>
		''' Cached like the where properties: the first read registers through TearOff, and later
		''' reads reuse that parameter.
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

		Public ReadOnly Property Cliente() As AggregateParameter 
			Get
				If _Cliente_W Is Nothing Then
					_Cliente_W = TearOff.Cliente
				End If
				Return _Cliente_W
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

	''' <summary>
	''' Nothing means no aggregate is cached yet for that column.
	''' </summary>
	Private _Consecutivo_W As AggregateParameter = Nothing
	Private _Fecha_W As AggregateParameter = Nothing
	Private _Cliente_W As AggregateParameter = Nothing
	Private _Reviso_W As AggregateParameter = Nothing
	Private _Aprobo_W As AggregateParameter = Nothing

	''' <summary>
	''' Pairs clearing the caches with FlushAggregateParameters for the same reason as
	''' WhereClauseReset.
	''' </summary>
	Public Sub AggregateClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Cliente_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
			Me._entity.Query.FlushAggregateParameters()
	
	End Sub
	
	Private _entity As BusinessEntity
	Private _tearOff As TearOffAggregateParameter
    End Class	

#End Region	

#Region "Where Clause Properties"

	''' <summary>
	''' Created on the first Where read and bound to this entity; FlushData sets it back to Nothing.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
    Public ReadOnly Property Where() As WhereClause
        Get
                If _whereClause Is Nothing Then
                    _whereClause = new WhereClause(Me)
                End If
                return _whereClause
        End Get
    End Property


	Private _aggregateClause as AggregateClause = Nothing
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
                If _aggregateClause Is Nothing Then
                    _aggregateClause = New AggregateClause(Me)
                End If
                return _aggregateClause
        End Get
    End Property

    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' The clause objects are dropped before the base flush, so their cached parameters cannot be
    ''' returned after the flush; the next Where or Aggregate read builds a clause with empty
    ''' caches.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub

#End Region	

#Region "Query Methods"

        ''' <summary>
        ''' Passes Nothing for parameters because the procedure takes none. Brackets wrap the whole
        ''' name, so a SchemaStoredProcedure of "dbo." gives "[dbo.proc_OrdenesComprasLoadAll]"; the
        ''' Boolean result is whatever LoadFromSql returns.
        ''' </summary>
        Public Function LoadAll() As Boolean

                Dim parameters As ListDictionary = Nothing

            Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_OrdenesComprasLoadAll]", parameters, CommandType.StoredProcedure)

        End Function

		Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean

			Dim parameters As ListDictionary = New ListDictionary()
			parameters.Add(_OrdenesCompras.Parameters.Consecutivo, Consecutivo)

			Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_OrdenesComprasLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

		End Function

#End Region

#Region "Structs"
    ''' <summary>
    ''' Database column names; the typed properties, SourceColumn bindings and where or aggregate
    ''' parameters all key on these strings.
    ''' </summary>
    Public class ColumnNames
        
        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"
        Public Const Cliente As String = "Cliente"
        Public Const Reviso As String = "Reviso"
        Public Const Aprobo As String = "Aprobo"
    
        ''' <summary>
        ''' The shared table is filled on first call only. A name not in it makes the Hashtable
        ''' indexer return Nothing, and CType turns that into a Nothing string rather than an error.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String
            If ht Is Nothing Then
                ht = new Hashtable()
                
				ht(Consecutivo) = _OrdenesCompras.PropertyNames.Consecutivo
				ht(Fecha) = _OrdenesCompras.PropertyNames.Fecha
				ht(Cliente) = _OrdenesCompras.PropertyNames.Cliente
				ht(Reviso) = _OrdenesCompras.PropertyNames.Reviso
				ht(Aprobo) = _OrdenesCompras.PropertyNames.Aprobo

            End If
            Return CType(ht(columnName), String)
        End Function

        Shared Private ht As Hashtable = Nothing        
    End Class

    ''' <summary>
    ''' Each constant holds the same text as its column name, so both lookups map a name to itself,
    ''' for example "Fecha" to "Fecha".
    ''' </summary>
    Public class PropertyNames
        
        Public Const Consecutivo As String = "Consecutivo"
        Public Const Fecha As String = "Fecha"
        Public Const Cliente As String = "Cliente"
        Public Const Reviso As String = "Reviso"
        Public Const Aprobo As String = "Aprobo"
    
        ''' <summary>
        ''' Lazily filled like ToPropertyName, and it also returns Nothing for a property name it
        ''' does not know.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String
            If ht Is Nothing Then
                ht = new Hashtable()
                
				ht(Consecutivo) = _OrdenesCompras.ColumnNames.Consecutivo
				ht(Fecha) = _OrdenesCompras.ColumnNames.Fecha
				ht(Cliente) = _OrdenesCompras.ColumnNames.Cliente
				ht(Reviso) = _OrdenesCompras.ColumnNames.Reviso
				ht(Aprobo) = _OrdenesCompras.ColumnNames.Aprobo

            End If
            Return CType(ht(propertyName), String)
        End Function

        Shared Private ht As Hashtable = Nothing        
    End Class

    ''' <summary>
    ''' Names of the s_ string properties below, each being the property name with an s_ prefix.
    ''' </summary>
    Public Class StringPropertyNames
        
        Public Const Consecutivo As String = "s_Consecutivo"
        Public Const Fecha As String = "s_Fecha"
        Public Const Cliente As String = "s_Cliente"
        Public Const Reviso As String = "s_Reviso"
        Public Const Aprobo As String = "s_Aprobo"
    End Class
#End Region	

#Region "Properties" 

		''' <summary>
		''' Reads and writes the current row's Consecutivo column through the base integer
		''' accessors, keyed by the column name.
		''' </summary>
		Public Overridable Property Consecutivo As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo) 
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Consecutivo, Value)
			End Set
		End Property
	
		''' <summary>
		''' Same pattern for the date column, through the base DateTime accessors.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha) 
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property
	
		Public Overridable Property Cliente As String
			Get
				Return MyBase.GetString(ColumnNames.Cliente) 
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Cliente, Value)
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
	


	''' <summary>
	''' The s_ properties map a null column to an empty string and back. Setting "" marks the column
	''' null; any other text is converted by the base class and then stored through the typed
	''' property, so "42" ends up as Consecutivo = whatever SetIntegerAsString returns for it.
	''' </summary>
	Public Overridable Property s_Consecutivo As String
		Get
			If Me.IsColumnNull(ColumnNames.Consecutivo) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
			End If
		End Get
		Set(value As String)
			' VB string equality treats Nothing as equal to String.Empty, so assigning Nothing
			' also makes the column null.
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Consecutivo)
			Else
				Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same null-to-empty rule as s_Consecutivo, with text converted by the base DateTime helpers.
	''' </summary>
	Public Overridable Property s_Fecha As String
		Get
			If Me.IsColumnNull(ColumnNames.Fecha) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
		End Get
		Set(value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Fecha)
			Else
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
			End If
		End Set
	End Property

	''' <summary>
	''' Even for a text column, an empty string is stored as null, so a row can never hold an empty
	''' Cliente through this property.
	''' </summary>
	Public Overridable Property s_Cliente As String
		Get
			If Me.IsColumnNull(ColumnNames.Cliente) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Cliente)
			End If
		End Get
		Set(value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Cliente)
			Else
				Me.Cliente = MyBase.SetStringAsString(ColumnNames.Cliente, value)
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
		Set(value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Reviso)
			Else
				Me.Reviso = MyBase.SetStringAsString(ColumnNames.Reviso, value)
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
		Set(value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Aprobo)
			Else
				Me.Aprobo = MyBase.SetStringAsString(ColumnNames.Aprobo, value)
			End If
		End Set
	End Property


#End Region  
	
#Region "Parameters"
	''' <summary>
	''' Each getter returns a new SqlParameter. A parameter can belong to only one
	''' SqlParameterCollection, and a new instance per use keeps every command and dictionary from
	''' sharing one.
	''' </summary>
	Protected class Parameters
		
		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				' Size 0 is used for the fixed-size Int and DateTime types; the VarChar parameters
				' below declare a length of 20.
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cliente As SqlParameter
			Get
				Return New SqlParameter("@Cliente", SqlDbType.VarChar, 20)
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
		
	End Class
#End Region	

	''' <summary>
	''' Both the query source and the mapping name are the table name itself.
	''' </summary>
	Public Sub New() 
		MyBase.QuerySource = "OrdenesCompras"
		MyBase.MappingName = "OrdenesCompras"
	End Sub

    Protected Overrides Function GetInsertCommand() As IDbCommand
		
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_OrdenesComprasInsert]"
		
		CreateParameters(cmd)
		
		Dim p As SqlParameter
		' Looks the parameter up by the name a new Parameters.Consecutivo carries, "@Consecutivo",
		' which must match the name CreateParameters added.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		p.Direction = ParameterDirection.Output
			
		Return cmd
	
    End Function

    Protected Overrides Function GetUpdateCommand() As IDbCommand
		
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_OrdenesComprasUpdate]"

		CreateParameters(cmd)
	
		Return cmd
	
    End Function

    ''' <summary>
    ''' Only the key is sent; it is read from the Current version of the row being deleted.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_OrdenesComprasDelete]"
		
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
    End Function	
	
	''' <summary>
	''' Binds each column to its parameter through SourceColumn with DataRowVersion.Current, so
	''' every executed command takes its values from the row being saved rather than from fixed
	''' values.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cliente)
		p.SourceColumn = ColumnNames.Cliente
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Reviso)
		p.SourceColumn = ColumnNames.Reviso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Aprobo)
		p.SourceColumn = ColumnNames.Aprobo
		p.SourceVersion = DataRowVersion.Current

	
	End Sub
	
End Class
