' Maps the TBLPROCESOSPRODUCCION table and its four columns CODIGO, NOMBRE, ORDEN and BODEGA onto
' a dOOdads SqlClientEntity, giving typed and string-typed column properties. Rows are loaded
' through stored procedures, and the base class is handed insert, update and delete commands whose
' parameters are bound to those columns. Where and Aggregate clause objects are created on first
' use and cached per entity until FlushData drops them. The Parameters, ColumnNames and
' PropertyNames nested classes are the single source of parameter definitions and name mappings
' that every other member reads.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so a concrete subclass is needed to create instances; the properties and
''' LoadByPrimaryKey are Overridable for that subclass.
''' </summary>
Public MustInherit Class _TBLPROCESOSPRODUCCION
	Inherits SqlClientEntity

	 Public Sub New() 
		' The table name serves as both the query source and the mapping name, so generated
		' queries and loaded data both refer to TBLPROCESOSPRODUCCION.
		Me.QuerySource = "TBLPROCESOSPRODUCCION"
		Me.MappingName = "TBLPROCESOSPRODUCCION"
	End Sub

	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' The cached where and aggregate clauses are cleared before the base flush, so the next access
	''' to Where or Aggregate builds a fresh clause instead of returning one that holds conditions
	''' from the earlier query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' No parameters are passed, so the LoadAll stored procedure is called with an empty argument
	''' list; the schema prefix is placed inside the square brackets, in front of the procedure
	''' name.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim params As ListDictionary = Nothing
		
	
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLPROCESOSPRODUCCIONLoadAll]", params, CommandType.StoredProcedure)
		
	End Function

	''' <summary>
	''' The key in the ListDictionary is the SqlParameter object returned by Parameters.CODIGO, and
	''' the value is the code passed in; CODIGO is the only key column used here.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(CODIGO As String) As Boolean

		Dim params As ListDictionary = New ListDictionary()
		params.Add(_TBLPROCESOSPRODUCCION.Parameters.CODIGO, CODIGO)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLPROCESOSPRODUCCIONLoadByPrimaryKey]", params, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each getter builds a new SqlParameter on every call, so each command gets its own instance
	''' and no parameter object is shared between commands. Sizes are VarChar 3 for CODIGO and
	''' BODEGA, VarChar 30 for NOMBRE, and Int with size 0.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		Public Shared ReadOnly Property ORDEN As SqlParameter
			Get
				Return New SqlParameter("@ORDEN", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				Return New SqlParameter("@BODEGA", SqlDbType.VarChar, 3)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	Public class ColumnNames
		
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const ORDEN As String = "ORDEN"
		Public Const BODEGA As String = "BODEGA"

		''' <summary>
		''' The lookup table is built on the first call and reused after that. Column and property
		''' names are the same strings, so "ORDEN" maps to "ORDEN". A name that is not in the table
		''' returns Nothing, because the Hashtable indexer returns Nothing for a missing key.
		''' </summary>
		Shared Public Function ToPropertyName(columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(CODIGO) = _TBLPROCESOSPRODUCCION.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLPROCESOSPRODUCCION.PropertyNames.NOMBRE
				ht(ORDEN) = _TBLPROCESOSPRODUCCION.PropertyNames.ORDEN
				ht(BODEGA) = _TBLPROCESOSPRODUCCION.PropertyNames.BODEGA

			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared, so every instance and every caller uses the same lazily built map.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const CODIGO As String = "CODIGO"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const ORDEN As String = "ORDEN"
		Public Const BODEGA As String = "BODEGA"

		''' <summary>
		''' The reverse of ColumnNames.ToPropertyName, built lazily into a separate shared
		''' Hashtable; an unknown property name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(CODIGO) = _TBLPROCESOSPRODUCCION.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLPROCESOSPRODUCCION.ColumnNames.NOMBRE
				ht(ORDEN) = _TBLPROCESOSPRODUCCION.ColumnNames.ORDEN
				ht(BODEGA) = _TBLPROCESOSPRODUCCION.ColumnNames.BODEGA

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Holds the names of the s_ string properties below, each being the column name with an "s_"
	''' prefix.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const CODIGO As String = "s_CODIGO"
		Public Const NOMBRE As String = "s_NOMBRE"
		Public Const ORDEN As String = "s_ORDEN"
		Public Const BODEGA As String = "s_BODEGA"
		
	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed properties read and write the current row through the base class, keyed by column
		''' name.
		''' </summary>
		Public Overridable Property CODIGO As String
			Get
				Return MyBase.GetString(ColumnNames.CODIGO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CODIGO, Value)
			End Set
		End Property

		Public Overridable Property NOMBRE As String
			Get
				Return MyBase.GetString(ColumnNames.NOMBRE)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NOMBRE, Value)
			End Set
		End Property

		Public Overridable Property ORDEN As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.ORDEN)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ORDEN, Value)
			End Set
		End Property

		Public Overridable Property BODEGA As String
			Get
				Return MyBase.GetString(ColumnNames.BODEGA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.BODEGA, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' A null column reads as String.Empty. Assigning String.Empty stores a database null
		''' instead of an empty string, so "" and null cannot be told apart through these
		''' properties.
		''' </summary>
		Public Overridable Property s_CODIGO As String
			Get
				If Me.IsColumnNull(ColumnNames.CODIGO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CODIGO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CODIGO)
				Else
					' The base SetStringAsString converts the text, and its return value is
					' written through the typed CODIGO property, so the value always reaches the
					' row by way of the overridable setter.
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
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NOMBRE)
				Else
					Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ORDEN As String
			Get
				If Me.IsColumnNull(ColumnNames.ORDEN) Then
					Return String.Empty
				Else
					' The integer column is returned as text, so s_ORDEN suits text-bound UI where
					' a null ORDEN has to show as blank instead of 0.
					Return MyBase.GetIntegerAsString(ColumnNames.ORDEN)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ORDEN)
				Else
					' For example, s_ORDEN = "5" passes "5" to SetIntegerAsString and assigns the
					' result to ORDEN; s_ORDEN = "" sets ORDEN to null instead.
					Me.ORDEN = MyBase.SetIntegerAsString(ColumnNames.ORDEN, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_BODEGA As String
			Get
				If Me.IsColumnNull(ColumnNames.BODEGA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.BODEGA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.BODEGA)
				Else
					Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Created on first access and kept until FlushData sets the field back to Nothing.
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
    ''' Collects the filter conditions for this entity's query; conditions take effect by being
    ''' registered with the entity's Query object.
    ''' </summary>
    Public class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity					
		End Sub
		
        ''' <summary>
        ''' The tear-off object is created once per clause, but each of its properties registers a
        ''' new condition on every access.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

        #Region "TearOff's"
        ''' <summary>
        ''' Each access creates a WhereParameter with the Equal operand and adds it to the query
        ''' right away, so reading the same property twice gives two separate conditions on that
        ''' column.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
			
		
            Public ReadOnly Property CODIGO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NOMBRE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ORDEN() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ORDEN, Parameters.ORDEN, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property BODEGA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            Private _clause as WhereClause
        End Class
		#End Region	

		''' <summary>
		''' The first access registers one condition through the tear-off and caches it; later
		''' accesses return the same object without adding another, so callers change its value or
		''' operand instead of creating a duplicate.
		''' </summary>
		Public ReadOnly Property CODIGO() As WhereParameter 
			Get
				If _CODIGO_W Is Nothing Then
					_CODIGO_W = TearOff.CODIGO
				End If
				Return _CODIGO_W
			End Get
		End Property

		Public ReadOnly Property NOMBRE() As WhereParameter 
			Get
				If _NOMBRE_W Is Nothing Then
					_NOMBRE_W = TearOff.NOMBRE
				End If
				Return _NOMBRE_W
			End Get
		End Property

		Public ReadOnly Property ORDEN() As WhereParameter 
			Get
				If _ORDEN_W Is Nothing Then
					_ORDEN_W = TearOff.ORDEN
				End If
				Return _ORDEN_W
			End Get
		End Property

		Public ReadOnly Property BODEGA() As WhereParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		Private _CODIGO_W As WhereParameter = Nothing
		Private _NOMBRE_W As WhereParameter = Nothing
		Private _ORDEN_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing


			''' <summary>
			''' Both steps are needed. Clearing only the cache would leave the old conditions
			''' registered in the query. Flushing only the query would leave the cached properties
			''' returning objects that are no longer registered, and they would not be added again.
			''' </summary>
			Public Sub WhereClauseReset()

			_CODIGO_W = Nothing
			_NOMBRE_W = Nothing
			_ORDEN_W = Nothing
			_BODEGA_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class	


    Private _whereClause As WhereClause = nothing
	#End Region	

	#Region "Aggregate Clause"
	''' <summary>
	''' Built on first use and cached the same way as Where, and dropped again by FlushData.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If
			Return _aggregateClause
		End Get
	End Property

    Public class AggregateClause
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

        #Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Each access creates an AggregateParameter for the column and adds it to the query, so
        ''' repeated reads add repeated aggregates.
        ''' </summary>
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
			
		
		Public ReadOnly Property CODIGO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property NOMBRE() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ORDEN() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ORDEN, Parameters.ORDEN)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property BODEGA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, Parameters.BODEGA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


            Private _clause as AggregateClause
        End Class
		#End Region	

		''' <summary>
		''' Caches the first aggregate registered for CODIGO, so repeated reads reuse that one
		''' parameter instead of registering more.
		''' </summary>
		Public ReadOnly Property CODIGO() As AggregateParameter 
			Get
				If _CODIGO_W Is Nothing Then
					_CODIGO_W = TearOff.CODIGO
				End If
				Return _CODIGO_W
			End Get
		End Property

		Public ReadOnly Property NOMBRE() As AggregateParameter 
			Get
				If _NOMBRE_W Is Nothing Then
					_NOMBRE_W = TearOff.NOMBRE
				End If
				Return _NOMBRE_W
			End Get
		End Property

		Public ReadOnly Property ORDEN() As AggregateParameter 
			Get
				If _ORDEN_W Is Nothing Then
					_ORDEN_W = TearOff.ORDEN
				End If
				Return _ORDEN_W
			End Get
		End Property

		Public ReadOnly Property BODEGA() As AggregateParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
			End Get
		End Property

		Private _CODIGO_W As AggregateParameter = Nothing
		Private _NOMBRE_W As AggregateParameter = Nothing
		Private _ORDEN_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing


			''' <summary>
			''' Clears the cached aggregate parameters and flushes them from the query together, for
			''' the same reason given for WhereClauseReset.
			''' </summary>
			Public Sub AggregateClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_ORDEN_W = Nothing
		_BODEGA_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	


    Private _aggregateClause As AggregateClause = Nothing	
	#End Region	

	''' <summary>
	''' The insert procedure receives all four columns through CreateParameters, with values taken
	''' from each row's Current version.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPROCESOSPRODUCCIONInsert]" 
	
		CreateParameters(cmd)
			
		Return cmd
	
	End Function
	
	''' <summary>
	''' Update uses the same four column-bound parameters as insert; CODIGO is passed with the other
	''' columns.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
		
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPROCESOSPRODUCCIONUpdate]" 

		CreateParameters(cmd)

		return cmd
		
	End Function	
	
	''' <summary>
	''' Delete needs only the key, so just CODIGO is bound.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLPROCESOSPRODUCCIONDelete]" 
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		' The Current version of the CODIGO value is used, so an edited key is deleted under its
		' edited value.
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column in the order CODIGO, NOMBRE, ORDEN, BODEGA. Each parameter is
	''' tied to its column through SourceColumn, so every row supplies its own values when the
	''' command runs. Insert and update both depend on this method.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ORDEN)
		p.SourceColumn = ColumnNames.ORDEN
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
End Class
