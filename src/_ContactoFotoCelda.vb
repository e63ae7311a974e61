' Maps the ContactoFotoCelda table onto a dOOdads SqlClientEntity. Typed properties and their s_
' string twins read and write the current row through base-class accessors keyed by the
' ColumnNames constants. Where and Aggregate hand out lazily built clause objects whose properties
' register parameters on the entity's Query as they are read, and FlushData throws those clause
' objects away. Loading runs stored procedures whose names start with SchemaStoredProcedure, and
' the command overrides bind fresh SqlParameters from Parameters to row columns through
' SourceColumn for insert, update and delete.
#Region "Using directives"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

''' <summary>
''' Declared MustInherit, so only a derived class can be created; this class's constructor still
''' sets the query source and mapping name for it.
''' </summary>
Public MustInherit Class _ContactoFotoCelda
	Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Keeps one cached WhereParameter per column, so repeated reads of the same property configure
    ''' a single condition; TearOff is the way to add a second condition on the same column.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
		Public class TearOffWhereParameter

			''' <summary>
			''' The back reference lets the tear-off reach the clause's private _entity, which a
			''' nested class may read in VB.
			''' </summary>
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					' Reading this property builds a new Equal parameter and adds it to the query
					' at once, so every read, even one made only to inspect it, adds another
					' condition; two reads give two conditions on Consecutivo.
					Dim param As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property Reviso() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.Reviso, Parameters.Reviso, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property Aprobo() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.Aprobo, Parameters.Aprobo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property

			Public ReadOnly Property UnidadesTroqueladas() As WhereParameter
				Get
					Dim param As WhereParameter = New WhereParameter(ColumnNames.UnidadesTroqueladas, Parameters.UnidadesTroqueladas, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(param)
					Return param
				End Get
			End Property


			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' The first read takes a parameter from TearOff, which registers it on the query, and
		''' caches it; later reads return the cached object without registering again until
		''' WhereClauseReset clears it.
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

		Public ReadOnly Property UnidadesTroqueladas() As WhereParameter 
			Get
				If _UnidadesTroqueladas_W Is Nothing Then
					_UnidadesTroqueladas_W = TearOff.UnidadesTroqueladas
				End If
				Return _UnidadesTroqueladas_W
			End Get
		End Property


		''' <summary>
		''' Nothing means the column has no cached condition yet; the next read of its property will
		''' register one.
		''' </summary>
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Reviso_W As WhereParameter = Nothing
		Private _Aprobo_W As WhereParameter = Nothing
		Private _UnidadesTroqueladas_W As WhereParameter = Nothing

		''' <summary>
		''' Both halves are needed: clearing only the cache would leave old conditions on the query,
		''' and flushing only the query would leave cached parameters that later reads return but
		''' the query no longer holds.
		''' </summary>
		Public Sub WhereClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
		_UnidadesTroqueladas_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created on first use and kept for the life of this clause; it holds no per-column state
		''' of its own.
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
		Private _entity As BusinessEntity
    End Class
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate columns: cached properties register one AggregateParameter
    ''' each, and TearOff registers a new one on every read.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		Public ReadOnly Property Consecutivo() As AggregateParameter
			Get
				' Unlike the where tear-off there is no operand here, only the column name and a
				' fresh typed SqlParameter.
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property Fecha() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property Reviso() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.Reviso, Parameters.Reviso)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property Aprobo() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.Aprobo, Parameters.Aprobo)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property UnidadesTroqueladas() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.UnidadesTroqueladas, Parameters.UnidadesTroqueladas)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property


			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Same caching rule as the where clause: registered once on first read, then reused until
		''' AggregateClauseReset.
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

		Public ReadOnly Property UnidadesTroqueladas() As AggregateParameter 
			Get
				If _UnidadesTroqueladas_W Is Nothing Then
					_UnidadesTroqueladas_W = TearOff.UnidadesTroqueladas
				End If
				Return _UnidadesTroqueladas_W
			End Get
		End Property


		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Reviso_W As AggregateParameter = Nothing
		Private _Aprobo_W As AggregateParameter = Nothing
		Private _UnidadesTroqueladas_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached aggregate parameters and flushes them from the query together, for the
		''' same reason as WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
		_UnidadesTroqueladas_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub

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
		
		Private _entity As BusinessEntity		
    End Class	
#End Region	

#Region "Where Property Region"

	#Region "Consecutivo"
    ''' <summary>
    ''' Maps to ContactoFotoCelda.Consecutivo
    ''' </summary>
    Public Overridable Property Consecutivo As Integer
        Get
            ' Reads through the base class by column name; s_Consecutivo is the variant that turns
            ' a null column into an empty string.
            Return MyBase.GetInteger(ColumnNames.Consecutivo)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Consecutivo, Value)
        End Set
    End Property

	#End Region	

	#Region "Fecha"
    ''' <summary>
    ''' Maps to ContactoFotoCelda.Fecha
    ''' </summary>
    Public Overridable Property Fecha As DateTime
        Get
            Return MyBase.GetDateTime(ColumnNames.Fecha)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.Fecha, Value)
        End Set
    End Property

	#End Region	

	#Region "Reviso"
    ''' <summary>
    ''' Maps to ContactoFotoCelda.Reviso
    ''' </summary>
    Public Overridable Property Reviso As String
        Get
            Return MyBase.GetString(ColumnNames.Reviso)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Reviso, Value)
        End Set
    End Property

	#End Region	

	#Region "Aprobo"
    ''' <summary>
    ''' Maps to ContactoFotoCelda.Aprobo
    ''' </summary>
    Public Overridable Property Aprobo As String
        Get
            Return MyBase.GetString(ColumnNames.Aprobo)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Aprobo, Value)
        End Set
    End Property

	#End Region	

	#Region "UnidadesTroqueladas"
    ''' <summary>
    ''' Maps to ContactoFotoCelda.UnidadesTroqueladas
    ''' </summary>
    Public Overridable Property UnidadesTroqueladas As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.UnidadesTroqueladas)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.UnidadesTroqueladas, Value)
        End Set
    End Property

	#End Region	


#End Region	

#Region "String Property Region"
	''' <summary>
	''' The string twin of Consecutivo: a null column reads as an empty string, and any other value
	''' is converted by the base class and then assigned through the typed property, so an override
	''' of Consecutivo also sees writes made through this one.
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
			' VB's string = treats Nothing as equal to String.Empty, so both Nothing and "" set
			' the column to null; a string of spaces is not empty and goes to the converter.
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
				' Formatting of the date text is left to GetDateTimeAsString in the base class.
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

	''' <summary>
	''' Because an empty string is read back from a null column and writing one sets null, this
	''' property cannot tell an empty Reviso from a missing one.
	''' </summary>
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

	''' <summary>
	''' The decimal text is parsed by SetDecimalAsString in the base class before the value reaches
	''' UnidadesTroqueladas.
	''' </summary>
	Public Overridable Property s_UnidadesTroqueladas As String
		Get
			If Me.IsColumnNull(ColumnNames.UnidadesTroqueladas) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.UnidadesTroqueladas)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.UnidadesTroqueladas)
			Else
				Me.UnidadesTroqueladas = MyBase.SetDecimalAsString(ColumnNames.UnidadesTroqueladas, Value)
			End If
		End Set
	End Property


#End Region  

#Region "Where Clause"
    ''' <summary>
    ''' Created on first access and bound to this entity; it lasts until FlushData sets the field
    ''' back to Nothing.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return Me._whereClause
        End Get
    End Property

    Dim _whereClause As WhereClause = Nothing
#End Region  

#Region "Aggregate Clause"
    ''' <summary>
    ''' Same lazy pattern as Where, and also discarded by FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    Dim _aggregateClause As AggregateClause = Nothing
#End Region	

#Region "Nested Classes"

	''' <summary>
	''' These constants are the keys used for row access and for each parameter's SourceColumn, so
	''' they must match the column names the stored procedures return.
	''' </summary>
	Public Class ColumnNames

		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		Public Const UnidadesTroqueladas As String = "UnidadesTroqueladas"

		''' <summary>
		''' Builds the shared table on the first call. Column and property names are the same here,
		''' so each name maps to itself; a name not in the table returns Nothing, because the
		''' Hashtable indexer yields Nothing for a missing key.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Consecutivo) = ColumnNames.Consecutivo
				ht(Fecha) = ColumnNames.Fecha
				ht(Reviso) = ColumnNames.Reviso
				ht(Aprobo) = ColumnNames.Aprobo
				ht(UnidadesTroqueladas) = ColumnNames.UnidadesTroqueladas

			End If
			
			Return CType(ht(columnName), String)

		End Function
		
		Shared ht As Hashtable = Nothing		
	End Class

	Public Class PropertyNames

		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		Public Const UnidadesTroqueladas As String = "UnidadesTroqueladas"

		''' <summary>
		''' Reverse lookup, built on first call the same way. For example, "Fecha" maps to "Fecha",
		''' and an unknown name such as "Foo" returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Consecutivo) = _ContactoFotoCelda.ColumnNames.Consecutivo
				ht(Fecha) = _ContactoFotoCelda.ColumnNames.Fecha
				ht(Reviso) = _ContactoFotoCelda.ColumnNames.Reviso
				ht(Aprobo) = _ContactoFotoCelda.ColumnNames.Aprobo
				ht(UnidadesTroqueladas) = _ContactoFotoCelda.ColumnNames.UnidadesTroqueladas

			End If
			
			Return CType(ht(propertyName), String)

		End Function

		Shared ht As Hashtable = Nothing			
	End Class

	''' <summary>
	''' Names of the s_ string properties, for code that reaches them by name rather than by direct
	''' reference.
	''' </summary>
	Public Class StringPropertyNames

		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"
		Public Const Reviso As String = "s_Reviso"
		Public Const Aprobo As String = "s_Aprobo"
		Public Const UnidadesTroqueladas As String = "s_UnidadesTroqueladas"

	End Class		
#End Region	

#Region "Parameters"
	''' <summary>
	''' Every read builds a new SqlParameter. A SqlParameter can belong to only one
	''' SqlParameterCollection, so fresh instances let each command, list or clause own its own.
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
				' Size 20 limits the VarChar values sent for Reviso; Aprobo below uses the same
				' limit. The size 0 on the other parameters leaves fixed-size types at their
				' default.
				Return New SqlParameter("@Reviso", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Aprobo As SqlParameter
			Get
				Return New SqlParameter("@Aprobo", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property UnidadesTroqueladas As SqlParameter
			Get
				' No precision or scale is set on this decimal parameter here.
				Return New SqlParameter("@UnidadesTroqueladas", SqlDbType.Decimal, 0)
			End Get
		End Property


	End Class
#End Region	

#Region "Constructors"
    ''' <summary>
    ''' Query source and mapping name are both set to the table name, and the load and save
    ''' procedure names below are built from it as well.
    ''' </summary>
    Public Sub New() 
		MyBase.New()
		Me.QuerySource = "ContactoFotoCelda"
		Me.MappingName = "ContactoFotoCelda"
    End Sub

#End Region  

#Region "Add/Delete/Update/Save/Load"
    public Overrides Sub AddNew()
        MyBase.AddNew()
    End sub

    ''' <summary>
    ''' Dropping the clause objects before the base flush means the next Where or Aggregate access
    ''' builds new ones with empty caches, instead of reusing parameters cached against the old
    ''' query state.
    ''' </summary>
    public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End sub
	
		
    ''' <summary>
    ''' Passes no parameter list and returns the Boolean that LoadFromSql gives back; the procedure
    ''' name is the SchemaStoredProcedure prefix joined to a fixed name inside square brackets.
    ''' </summary>
    Public Function LoadAll() As Boolean

        Dim paramList As ListDictionary = Nothing
        

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ContactoFotoCeldaLoadAll]", paramList, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Loads a single row via the primary key
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean

        ' The key of each entry is a fresh SqlParameter, here @Consecutivo as an Int, and the
        ' value is the key to look up.
        Dim paramList As ListDictionary = New ListDictionary()
		paramList.Add(Parameters.Consecutivo, Consecutivo)
		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ContactoFotoCeldaLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

    End Function

#End Region

#Region "IDbCommand Objects Overrides"
	''' <summary>
	''' The insert sends all five columns, and Consecutivo is then switched to Output so the value
	''' the procedure sets comes back in a parameter bound to the Consecutivo column.
	''' </summary>
	Protected Overrides Function GetInsertCommand() as IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ContactoFotoCeldaInsert]" 
		
		Me.CreateParameters(cmd)

		Dim p as SqlParameter
		' The lookup goes by ParameterName, because Parameters.Consecutivo builds a new object
		' that is not the one CreateParameters added; only its name "@Consecutivo" matches.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		p.Direction = ParameterDirection.Output
        
		Return cmd
	    
	End Function

	''' <summary>
	''' The update sends all five columns as inputs from the Current row version, and Consecutivo
	''' among them identifies the row to the procedure.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() as IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ContactoFotoCeldaUpdate]" 
		Me.CreateParameters(cmd) 
	    Return cmd

	End Function

		
	''' <summary>
	''' The delete sends only the key, bound to Consecutivo, and does not use CreateParameters.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand	
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ContactoFotoCeldaDelete]" 

		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		Return cmd

    End Function 	
	
#End Region	
	
#Region "Private Methods"
	''' <summary>
	''' Shared by insert and update: it adds the five parameters in a fixed order, each bound by
	''' SourceColumn to its column and reading the Current row version.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd as SqlCommand)	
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

		p = cmd.Parameters.Add(Parameters.UnidadesTroqueladas)
		p.SourceColumn = ColumnNames.UnidadesTroqueladas
		p.SourceVersion = DataRowVersion.Current


	End Sub	
#End Region	

End Class
