' Maps the TBLFORMASPAGOS table onto a dOOdads SqlClientEntity. Typed and string-typed properties
' read and write the six columns of the current row, and stored procedures named after the table
' load, insert, update and delete rows. The Where and Aggregate clause objects queue query
' parameters on the entity's Query. The Parameters class builds a fresh SqlParameter per column
' for each command, while ColumnNames, PropertyNames and StringPropertyNames hold the names that
' tie columns, properties and string properties together. The clause objects are created on first
' use and kept per entity until FlushData drops them, and each clause's reset method clears its
' cached parameters and also flushes the ones already queued on the Query.
Imports System.Collections.Specialized
Imports System.Data.SqlClient

''' <summary>
''' Declared MustInherit, so callers work through a derived class, which may override the
''' Overridable column properties and LoadByPrimaryKey.
''' </summary>
Public MustInherit Class _TBLFORMASPAGOS
	Inherits MyGeneration.dOOdads.SqlClientEntity

	Public Sub New()
		' The query source and the mapping name are both the table name, and every stored
		' procedure name below is built from that same table name.
		Me.QuerySource = "TBLFORMASPAGOS"
		Me.MappingName = "TBLFORMASPAGOS"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters on the entity's Query, one column property each, and holds the
    ''' entity it was created for so that every parameter it makes lands on that entity's Query.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As MyGeneration.dOOdads.BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' The tear-off object is created on first read and reused afterwards, so every cached
		''' property of this clause goes through the same instance.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "WhereParameter TearOff's"
		''' <summary>
		''' Unlike the cached properties of WhereClause, these properties add a new parameter on
		''' every read, which lets a caller put more than one condition on the same column.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' Each read builds a new WhereParameter with the Equal operand and adds it to the
			''' Query, so reading TearOff.CODIGO twice queues two separate conditions on CODIGO.
			''' </summary>
			Public ReadOnly Property CODIGO() As MyGeneration.dOOdads.WhereParameter
				Get
					Dim whereParam As MyGeneration.dOOdads.WhereParameter = New MyGeneration.dOOdads.WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, MyGeneration.dOOdads.WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property NOMBRE() As MyGeneration.dOOdads.WhereParameter
				Get
					Dim whereParam As MyGeneration.dOOdads.WhereParameter = New MyGeneration.dOOdads.WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE, MyGeneration.dOOdads.WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property CUENTACONTABLE() As MyGeneration.dOOdads.WhereParameter
				Get
					Dim whereParam As MyGeneration.dOOdads.WhereParameter = New MyGeneration.dOOdads.WhereParameter(ColumnNames.CUENTACONTABLE, Parameters.CUENTACONTABLE, MyGeneration.dOOdads.WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property COMISION() As MyGeneration.dOOdads.WhereParameter
				Get
					Dim whereParam As MyGeneration.dOOdads.WhereParameter = New MyGeneration.dOOdads.WhereParameter(ColumnNames.COMISION, Parameters.COMISION, MyGeneration.dOOdads.WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property RETENCION() As MyGeneration.dOOdads.WhereParameter
				Get
					Dim whereParam As MyGeneration.dOOdads.WhereParameter = New MyGeneration.dOOdads.WhereParameter(ColumnNames.RETENCION, Parameters.RETENCION, MyGeneration.dOOdads.WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property DIAS() As MyGeneration.dOOdads.WhereParameter
				Get
					Dim whereParam As MyGeneration.dOOdads.WhereParameter = New MyGeneration.dOOdads.WhereParameter(ColumnNames.DIAS, Parameters.DIAS, MyGeneration.dOOdads.WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property


			Private _clause as WhereClause
		End Class
		#End Region	'End of TearOff's for WhereParameter

	
		''' <summary>
		''' The first read goes through the tear-off and queues one parameter; later reads return
		''' that same object without queuing again. For example, setting a value on Where.CODIGO and
		''' then reading Where.CODIGO again still leaves one CODIGO condition until WhereClauseReset
		''' runs.
		''' </summary>
		Public ReadOnly Property CODIGO() As MyGeneration.dOOdads.WhereParameter 
			Get
				If _CODIGO_W Is Nothing Then
					_CODIGO_W = TearOff.CODIGO
				End If
				Return _CODIGO_W
			End Get
		End Property

		Public ReadOnly Property NOMBRE() As MyGeneration.dOOdads.WhereParameter 
			Get
				If _NOMBRE_W Is Nothing Then
					_NOMBRE_W = TearOff.NOMBRE
				End If
				Return _NOMBRE_W
			End Get
		End Property

		Public ReadOnly Property CUENTACONTABLE() As MyGeneration.dOOdads.WhereParameter 
			Get
				If _CUENTACONTABLE_W Is Nothing Then
					_CUENTACONTABLE_W = TearOff.CUENTACONTABLE
				End If
				Return _CUENTACONTABLE_W
			End Get
		End Property

		Public ReadOnly Property COMISION() As MyGeneration.dOOdads.WhereParameter 
			Get
				If _COMISION_W Is Nothing Then
					_COMISION_W = TearOff.COMISION
				End If
				Return _COMISION_W
			End Get
		End Property

		Public ReadOnly Property RETENCION() As MyGeneration.dOOdads.WhereParameter 
			Get
				If _RETENCION_W Is Nothing Then
					_RETENCION_W = TearOff.RETENCION
				End If
				Return _RETENCION_W
			End Get
		End Property

		Public ReadOnly Property DIAS() As MyGeneration.dOOdads.WhereParameter 
			Get
				If _DIAS_W Is Nothing Then
					_DIAS_W = TearOff.DIAS
				End If
				Return _DIAS_W
			End Get
		End Property

		''' <summary>
		''' Each field holds the parameter handed out by the matching cached property; Nothing means
		''' that column has not been queued since the last reset.
		''' </summary>
		Private _CODIGO_W As MyGeneration.dOOdads.WhereParameter = Nothing
		Private _NOMBRE_W As MyGeneration.dOOdads.WhereParameter = Nothing
		Private _CUENTACONTABLE_W As MyGeneration.dOOdads.WhereParameter = Nothing
		Private _COMISION_W As MyGeneration.dOOdads.WhereParameter = Nothing
		Private _RETENCION_W As MyGeneration.dOOdads.WhereParameter = Nothing
		Private _DIAS_W As MyGeneration.dOOdads.WhereParameter = Nothing

		''' <summary>
		''' Clears the caches and also flushes every where parameter from the Query, including those
		''' added through TearOff. Clearing only the caches would leave the old conditions in the
		''' Query, and the next cached read would queue another one beside them.
		''' </summary>
		Public Sub WhereClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_CUENTACONTABLE_W = Nothing
		_COMISION_W = Nothing
		_RETENCION_W = Nothing
		_DIAS_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity passed to the constructor; both the tear-off and the cached properties reach
		''' the Query through it.
		''' </summary>
		Private _entity As MyGeneration.dOOdads.BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class	

	''' <summary>
	''' Created on first read and then reused, so the cached parameters persist across reads until
	''' FlushData sets the field back to Nothing.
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
    ''' Mirrors WhereClause for aggregate parameters: tear-off properties add a new parameter on
    ''' each read, while the cached properties add one per column until AggregateClauseReset runs.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As MyGeneration.dOOdads.BusinessEntity)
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

		#Region "AggregateParameter TearOff's"
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		
			''' <summary>
			''' No operand is given here, unlike the where parameters; each read adds a fresh
			''' AggregateParameter for the column to the Query.
			''' </summary>
			Public ReadOnly Property CODIGO() As MyGeneration.dOOdads.AggregateParameter
				Get
					Dim aggParam As MyGeneration.dOOdads.AggregateParameter = New MyGeneration.dOOdads.AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property NOMBRE() As MyGeneration.dOOdads.AggregateParameter
				Get
					Dim aggParam As MyGeneration.dOOdads.AggregateParameter = New MyGeneration.dOOdads.AggregateParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property CUENTACONTABLE() As MyGeneration.dOOdads.AggregateParameter
				Get
					Dim aggParam As MyGeneration.dOOdads.AggregateParameter = New MyGeneration.dOOdads.AggregateParameter(ColumnNames.CUENTACONTABLE, Parameters.CUENTACONTABLE)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property COMISION() As MyGeneration.dOOdads.AggregateParameter
				Get
					Dim aggParam As MyGeneration.dOOdads.AggregateParameter = New MyGeneration.dOOdads.AggregateParameter(ColumnNames.COMISION, Parameters.COMISION)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property RETENCION() As MyGeneration.dOOdads.AggregateParameter
				Get
					Dim aggParam As MyGeneration.dOOdads.AggregateParameter = New MyGeneration.dOOdads.AggregateParameter(ColumnNames.RETENCION, Parameters.RETENCION)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property DIAS() As MyGeneration.dOOdads.AggregateParameter
				Get
					Dim aggParam As MyGeneration.dOOdads.AggregateParameter = New MyGeneration.dOOdads.AggregateParameter(ColumnNames.DIAS, Parameters.DIAS)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
		#End Region	'End of TearOff's for AggregateParameter

	
		''' <summary>
		''' The first read queues the parameter through the tear-off, and later reads return the
		''' same object, so one column is aggregated only once per reset.
		''' </summary>
		Public ReadOnly Property CODIGO() As MyGeneration.dOOdads.AggregateParameter 
			Get
				If _CODIGO_W Is Nothing Then
					_CODIGO_W = TearOff.CODIGO
				End If
				Return _CODIGO_W
			End Get
		End Property

		Public ReadOnly Property NOMBRE() As MyGeneration.dOOdads.AggregateParameter 
			Get
				If _NOMBRE_W Is Nothing Then
					_NOMBRE_W = TearOff.NOMBRE
				End If
				Return _NOMBRE_W
			End Get
		End Property

		Public ReadOnly Property CUENTACONTABLE() As MyGeneration.dOOdads.AggregateParameter 
			Get
				If _CUENTACONTABLE_W Is Nothing Then
					_CUENTACONTABLE_W = TearOff.CUENTACONTABLE
				End If
				Return _CUENTACONTABLE_W
			End Get
		End Property

		Public ReadOnly Property COMISION() As MyGeneration.dOOdads.AggregateParameter 
			Get
				If _COMISION_W Is Nothing Then
					_COMISION_W = TearOff.COMISION
				End If
				Return _COMISION_W
			End Get
		End Property

		Public ReadOnly Property RETENCION() As MyGeneration.dOOdads.AggregateParameter 
			Get
				If _RETENCION_W Is Nothing Then
					_RETENCION_W = TearOff.RETENCION
				End If
				Return _RETENCION_W
			End Get
		End Property

		Public ReadOnly Property DIAS() As MyGeneration.dOOdads.AggregateParameter 
			Get
				If _DIAS_W Is Nothing Then
					_DIAS_W = TearOff.DIAS
				End If
				Return _DIAS_W
			End Get
		End Property

		Private _CODIGO_W As MyGeneration.dOOdads.AggregateParameter = Nothing
		Private _NOMBRE_W As MyGeneration.dOOdads.AggregateParameter = Nothing
		Private _CUENTACONTABLE_W As MyGeneration.dOOdads.AggregateParameter = Nothing
		Private _COMISION_W As MyGeneration.dOOdads.AggregateParameter = Nothing
		Private _RETENCION_W As MyGeneration.dOOdads.AggregateParameter = Nothing
		Private _DIAS_W As MyGeneration.dOOdads.AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached parameters and flushes all aggregate parameters from the Query, so
		''' both the cache and the queued list start empty again.
		''' </summary>
		Public Sub AggregateClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_CUENTACONTABLE_W = Nothing
		_COMISION_W = Nothing
		_RETENCION_W = Nothing
		_DIAS_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As MyGeneration.dOOdads.BusinessEntity
		Private _tearOff As TearOffAggregateParameter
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
	''' Builds the insert command for the stored procedure named after the table, with the schema
	''' prefix placed inside the brackets.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		 Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		 cmd.CommandType = CommandType.StoredProcedure
		 cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFORMASPAGOSInsert]" 
    
		 ' The insert and update commands share this parameter set, so both procedures receive the
		 ' same six parameters in the same order.
		 CreateParameters(cmd)
    
		 Return cmd
  
	End Function

	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		 Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		 cmd.CommandType = CommandType.StoredProcedure
		 cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFORMASPAGOSUpdate]" 
    
		 CreateParameters(cmd) 
    
		 Return cmd
  
	End Function	
	
	''' <summary>
	''' Only the key column is bound here, so the delete procedure identifies the row by CODIGO
	''' alone.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		 Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		 cmd.CommandType = CommandType.StoredProcedure
		 cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFORMASPAGOSDelete]" 
    
		 Dim p As SqlClient.SqlParameter
		 p = cmd.Parameters.Add(Parameters.CODIGO)
		 p.SourceColumn = ColumnNames.CODIGO
		 p.SourceVersion = DataRowVersion.Current

		 Return cmd
  
	End Function	
	
	''' <summary>
	''' SourceColumn ties each parameter to its column so that values are taken from the row being
	''' saved, and DataRowVersion.Current sends the row's edited values rather than the values it
	''' was loaded with.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlClient.SqlCommand)
	
		 Dim p As SqlClient.SqlParameter
		 p = cmd.Parameters.Add(Parameters.CODIGO)
		 p.SourceColumn = ColumnNames.CODIGO
		 p.SourceVersion = DataRowVersion.Current

		 p = cmd.Parameters.Add(Parameters.NOMBRE)
		 p.SourceColumn = ColumnNames.NOMBRE
		 p.SourceVersion = DataRowVersion.Current

		 p = cmd.Parameters.Add(Parameters.CUENTACONTABLE)
		 p.SourceColumn = ColumnNames.CUENTACONTABLE
		 p.SourceVersion = DataRowVersion.Current

		 p = cmd.Parameters.Add(Parameters.COMISION)
		 p.SourceColumn = ColumnNames.COMISION
		 p.SourceVersion = DataRowVersion.Current

		 p = cmd.Parameters.Add(Parameters.RETENCION)
		 p.SourceColumn = ColumnNames.RETENCION
		 p.SourceVersion = DataRowVersion.Current

		 p = cmd.Parameters.Add(Parameters.DIAS)
		 p.SourceColumn = ColumnNames.DIAS
		 p.SourceVersion = DataRowVersion.Current


	End Sub	
	
    ''' <summary>
    ''' Adds nothing to the base behavior; it only forwards to the base AddNew.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
				
    End Sub
	
	''' <summary>
	''' The cached clause objects are dropped before the base flush, so the next Where or Aggregate
	''' read builds a new clause with empty caches. Without this, the cached properties would keep
	''' returning their old parameter objects without adding them to the Query again.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	Public Function LoadAll() As Boolean
	
		' No parameter list is passed, so the LoadAll procedure runs without arguments.
		Dim params As ListDictionary = Nothing
		
    
    Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLFORMASPAGOSLoadAll]", params, CommandType.StoredProcedure)
    
	End Function

	Public Overridable Function LoadByPrimaryKey(CODIGO As String) As Boolean

		Dim params As ListDictionary = New ListDictionary()
		params.Add(_TBLFORMASPAGOS.Parameters.CODIGO, CODIGO)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLFORMASPAGOSLoadByPrimaryKey]", params, CommandType.StoredProcedure)

	End Function
	
		
	#Region "Parameters"
	''' <summary>
	''' Each getter returns a new SqlParameter. In ADO.NET a parameter can belong to only one
	''' command's collection, so sharing one instance between the insert and update commands would
	''' fail when it was added the second time.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				' Declared as VarChar with a length of 2, which matches the short key that
				' LoadByPrimaryKey and the delete command pass.
				Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 2)
			End Get
		End Property
		
		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 255)
			End Get
		End Property
		
		Public Shared ReadOnly Property CUENTACONTABLE As SqlParameter
			Get
				Return New SqlParameter("@CUENTACONTABLE", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property COMISION As SqlParameter
			Get
				Return New SqlParameter("@COMISION", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property RETENCION As SqlParameter
			Get
				Return New SqlParameter("@RETENCION", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property DIAS As SqlParameter
			Get
				Return New SqlParameter("@DIAS", SqlDbType.Int, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Column names match the property names one-to-one in this table, but callers should still
	''' convert through ToPropertyName rather than relying on that.
	''' </summary>
	Public class ColumnNames
		
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const CUENTACONTABLE As String = "CUENTACONTABLE"
		Public Const COMISION As String = "COMISION"
		Public Const RETENCION As String = "RETENCION"
		Public Const DIAS As String = "DIAS"

		''' <summary>
		''' Builds the lookup table on the first call and reuses it afterwards. A name that is not
		''' in the table returns Nothing, and keys are compared case-sensitively, so "DIAS" gives
		''' "DIAS" while "dias" gives Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(CODIGO) = _TBLFORMASPAGOS.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLFORMASPAGOS.PropertyNames.NOMBRE
				ht(CUENTACONTABLE) = _TBLFORMASPAGOS.PropertyNames.CUENTACONTABLE
				ht(COMISION) = _TBLFORMASPAGOS.PropertyNames.COMISION
				ht(RETENCION) = _TBLFORMASPAGOS.PropertyNames.RETENCION
				ht(DIAS) = _TBLFORMASPAGOS.PropertyNames.DIAS

			End If
			
			Return CType(ht(columnName), String)

		End Function
		
		''' <summary>
		''' Shared by all instances and filled on the first call to ToPropertyName.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const CUENTACONTABLE As String = "CUENTACONTABLE"
		Public Const COMISION As String = "COMISION"
		Public Const RETENCION As String = "RETENCION"
		Public Const DIAS As String = "DIAS"

		''' <summary>
		''' The inverse of ColumnNames.ToPropertyName, built the same way on first use; an unknown
		''' property name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable

				ht(CODIGO) = _TBLFORMASPAGOS.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLFORMASPAGOS.ColumnNames.NOMBRE
				ht(CUENTACONTABLE) = _TBLFORMASPAGOS.ColumnNames.CUENTACONTABLE
				ht(COMISION) = _TBLFORMASPAGOS.ColumnNames.COMISION
				ht(RETENCION) = _TBLFORMASPAGOS.ColumnNames.RETENCION
				ht(DIAS) = _TBLFORMASPAGOS.ColumnNames.DIAS

			End If
			
			Return CType(ht(propertyName), String)

		End Function
		
		Shared Private ht As Hashtable = Nothing		

	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string-typed properties, each being the column name with an s_ prefix, for
	''' example s_DIAS for DIAS.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const CODIGO As String = "s_CODIGO"
		Public Const NOMBRE As String = "s_NOMBRE"
		Public Const CUENTACONTABLE As String = "s_CUENTACONTABLE"
		Public Const COMISION As String = "s_COMISION"
		Public Const RETENCION As String = "s_RETENCION"
		Public Const DIAS As String = "s_DIAS"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Each typed property reads and writes the current row through the base class, using the
		''' column name as the key.
		''' </summary>
		Public Overridable Property CODIGO As String
			Get
				Return MyBase.GetString(ColumnNames.CODIGO)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.CODIGO, Value)
			End Set
		End Property

		Public Overridable Property NOMBRE As String
			Get
				Return MyBase.GetString(ColumnNames.NOMBRE)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.NOMBRE, Value)
			End Set
		End Property

		Public Overridable Property CUENTACONTABLE As String
			Get
				Return MyBase.GetString(ColumnNames.CUENTACONTABLE)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.CUENTACONTABLE, Value)
			End Set
		End Property

		''' <summary>
		''' COMISION and RETENCION use the base decimal accessors, and DIAS uses the integer ones.
		''' </summary>
		Public Overridable Property COMISION As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.COMISION)
			End Get
			Set(Value As Decimal)
				MyBase.SetDecimal(ColumnNames.COMISION, Value)
			End Set
		End Property

		Public Overridable Property RETENCION As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.RETENCION)
			End Get
			Set(Value As Decimal)
				MyBase.SetDecimal(ColumnNames.RETENCION, Value)
			End Set
		End Property

		Public Overridable Property DIAS As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.DIAS)
			End Get
			Set(Value As Integer)
				MyBase.SetInteger(ColumnNames.DIAS, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' String view of CODIGO. A null column reads as String.Empty, so this view cannot tell a
		''' null column from a stored empty string.
		''' </summary>
		Public Overridable Property s_CODIGO As String
			Get
				If Me.IsColumnNull(ColumnNames.CODIGO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CODIGO)
				End If
			End Get
			Set(Value As String)
				' VB string comparison treats Nothing as equal to String.Empty, so assigning
				' either "" or Nothing sets the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CODIGO)
				Else
					' The base-converted value is written through the typed property rather than
					' straight to the column, so an override of CODIGO in a derived class also
					' runs.
					Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NOMBRE As String
			Get
				If Me.IsColumnNull(ColumnNames.NOMBRE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NOMBRE)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NOMBRE)
				Else
					Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CUENTACONTABLE As String
			Get
				If Me.IsColumnNull(ColumnNames.CUENTACONTABLE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CUENTACONTABLE)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CUENTACONTABLE)
				Else
					Me.CUENTACONTABLE = MyBase.SetStringAsString(ColumnNames.CUENTACONTABLE, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text goes through the base conversion helpers in both directions; an empty
		''' string clears the column instead of being parsed.
		''' </summary>
		Public Overridable Property s_COMISION As String
			Get
				If Me.IsColumnNull(ColumnNames.COMISION) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.COMISION)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.COMISION)
				Else
					Me.COMISION = MyBase.SetDecimalAsString(ColumnNames.COMISION, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_RETENCION As String
			Get
				If Me.IsColumnNull(ColumnNames.RETENCION) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.RETENCION)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RETENCION)
				Else
					Me.RETENCION = MyBase.SetDecimalAsString(ColumnNames.RETENCION, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' For example, assigning "" leaves DIAS null and s_DIAS then reads back "", while
		''' assigning "30" stores whatever SetIntegerAsString returns through the DIAS property.
		''' </summary>
		Public Overridable Property s_DIAS As String
			Get
				If Me.IsColumnNull(ColumnNames.DIAS) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.DIAS)
				End If
			End Get
			Set(Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.DIAS)
				Else
					Me.DIAS = MyBase.SetIntegerAsString(ColumnNames.DIAS, Value)
				End If
			End Set
		End Property


	#End Region  	

	
End Class
