' Maps the TBLEQUIVALENCIAS table, with its columns REFERENCIA, NOMBRE and CANTIDAD, onto a
' dOOdads SqlClientEntity that subclasses extend. Rows are loaded through stored procedures and
' read or written either as typed values or as strings, where an empty string stands for a
' database null. The Where and Aggregate objects are created lazily per instance and add
' parameters to the entity's Query, and FlushData drops both cached objects. The base class asks
' for the insert, update and delete commands; their parameters are bound to row columns so each
' changed row supplies its own values.
#Region "Using statements"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

Public MustInherit Class _TBLEQUIVALENCIAS
	Inherits SqlClientEntity
	
	Public Sub New() 
		Me.QuerySource = "TBLEQUIVALENCIAS"
		Me.MappingName = "TBLEQUIVALENCIAS"
	End Sub

	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub
	
		
	Public Function LoadAll() As Boolean
	
		Dim params As ListDictionary = Nothing
		
		' A Nothing parameter list means the procedure runs with no arguments. The name is the
		' SchemaStoredProcedure prefix and the procedure name, wrapped in brackets; with a prefix
		' of "dbo." the text is "[dbo.proc_TBLEQUIVALENCIASLoadAll]".
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLEQUIVALENCIASLoadAll]", params)
		
	End Function

	Public Overridable Function LoadByPrimaryKey(REFERENCIA As String) As Boolean

		Dim params As ListDictionary = New ListDictionary()
		' The key is the SqlParameter built by Parameters.REFERENCIA, and the value is the
		' caller's string.
		params.Add(_TBLEQUIVALENCIAS.Parameters.REFERENCIA, REFERENCIA)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLEQUIVALENCIASLoadByPrimaryKey]", params)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Each property builds a new SqlParameter on every access, so every command and where or
	''' aggregate entry gets its own object. ADO.NET lets a parameter belong to only one collection.
	''' </summary>
	Protected Class Parameters 
		
		Public Shared ReadOnly Property REFERENCIA As SqlParameter
			Get
				Return New SqlParameter("@REFERENCIA", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 70)
			End Get
		End Property
		
		Public Shared ReadOnly Property CANTIDAD As SqlParameter
			Get
				' A size of 0 leaves the decimal's precision and scale unset.
				Return New SqlParameter("@CANTIDAD", SqlDbType.Decimal, 0)
			End Get
		End Property
		
	End Class
	#End Region	
	
	#Region "ColumnNames"
	Public Class ColumnNames
		
		Public Const REFERENCIA As String = "REFERENCIA"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const CANTIDAD As String = "CANTIDAD"

		''' <summary>
		''' The table is built on the first call. Its keys and values are the same three strings, so
		''' a known column maps to itself. An unknown name returns Nothing because the Hashtable
		''' indexer yields Nothing for a missing key.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
				
				ht = New Hashtable
				
				ht(REFERENCIA) = ColumnNames.REFERENCIA
				ht(NOMBRE) = ColumnNames.NOMBRE
				ht(CANTIDAD) = ColumnNames.CANTIDAD

			End If
			
			Return CType(ht(columnName), String) 
			
		End Function	
	
		Shared Private ht As Hashtable = Nothing
	End Class	
	#End Region	
	
	#Region "PropertyNames"
	Public Class PropertyNames
		
		Public Const REFERENCIA As String = "REFERENCIA"
		Public Const NOMBRE As String = "NOMBRE"
		Public Const CANTIDAD As String = "CANTIDAD"

		''' <summary>
		''' Works like ColumnNames.ToPropertyName in reverse, with its own lazily built table. An
		''' unrecognised name also returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
				
				ht = New Hashtable
				
				ht(REFERENCIA) = _TBLEQUIVALENCIAS.ColumnNames.REFERENCIA
				ht(NOMBRE) = _TBLEQUIVALENCIAS.ColumnNames.NOMBRE
				ht(CANTIDAD) = _TBLEQUIVALENCIAS.ColumnNames.CANTIDAD

			End If
			
			Return CType(ht(propertyName), String) 
			
		End Function	
	
		Shared Private ht As Hashtable = Nothing
	End Class	
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' These constants name the s_ string properties below rather than any database column.
	''' </summary>
	Public Class StringPropertyNames
		
		Public Const REFERENCIA As String = "s_REFERENCIA"
		Public Const NOMBRE As String = "s_NOMBRE"
		Public Const CANTIDAD As String = "s_CANTIDAD"

	End Class		
	#End Region	

	#Region "Properties" 
		Public Overridable Property REFERENCIA As String
			Get
				Return MyBase.GetString(ColumnNames.REFERENCIA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.REFERENCIA, Value)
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

		Public Overridable Property CANTIDAD As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.CANTIDAD)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.CANTIDAD, Value)
			End Set
		End Property


	#End Region	
	
	#Region "String Properties" 

		''' <summary>
		''' The s_ properties give a string view of each column. A null column reads as
		''' String.Empty, and String.Empty written back sets the column to null, so a real empty
		''' string cannot be stored through them.
		''' </summary>
		Public Overridable Property s_REFERENCIA As String
			Get
				If Me.IsColumnNull(ColumnNames.REFERENCIA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.REFERENCIA)
				End If
			End Get
			Set(ByVal Value As String)
				' In Visual Basic, Nothing = String.Empty is True, so assigning Nothing also makes
				' the column null.
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.REFERENCIA)
				Else
					' SetStringAsString returns the value that is then assigned through the typed
					' property, so both write paths end in the same setter.
					Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, Value)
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
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.NOMBRE)
				Else
					Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CANTIDAD As String
			Get
				If Me.IsColumnNull(ColumnNames.CANTIDAD) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.CANTIDAD)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.CANTIDAD)
				Else
					' The text is turned into a Decimal by SetDecimalAsString before the typed
					' CANTIDAD setter stores it.
					Me.CANTIDAD = MyBase.SetDecimalAsString(ColumnNames.CANTIDAD, Value)
				End If
			End Set
		End Property


	#End Region  
		
	#Region "Where Clause"
		

    ''' <summary>
    ''' The clause is created once per entity and kept until FlushData clears _whereClause.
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
	
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' The tear-off object is cached, but each property read on it adds a new WhereParameter to
		''' the Query.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		#Region "TearOff's"
		''' <summary>
		''' Tear-offs let the same column take part in a query more than once, for example two
		''' conditions on CANTIDAD, because every access adds a separate entry.
		''' </summary>
		Public Class TearOffWhereParameter


			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property REFERENCIA() As WhereParameter
				Get
					' The parameter pairs the column name with a fresh SqlParameter of that
					' column's type and size.
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property NOMBRE() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property

			Public ReadOnly Property CANTIDAD() As WhereParameter
				Get
					Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
					Me._clause._entity.Query.AddWhereParemeter(whereParam)
					Return whereParam
				End Get
			End Property


			Private _clause As WhereClause
		End Class
		#End Region	

		''' <summary>
		''' The first read takes a parameter from the tear-off and caches it. Later reads return the
		''' same object, so Where.REFERENCIA adds only one condition however often it is touched.
		''' </summary>
		Public ReadOnly Property REFERENCIA() As WhereParameter 
			Get
				If _REFERENCIA_W Is Nothing Then
					_REFERENCIA_W = TearOff.REFERENCIA
				End If
				Return _REFERENCIA_W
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

		Public ReadOnly Property CANTIDAD() As WhereParameter 
			Get
				If _CANTIDAD_W Is Nothing Then
					_CANTIDAD_W = TearOff.CANTIDAD
				End If
				Return _CANTIDAD_W
			End Get
		End Property

		Private _REFERENCIA_W As WhereParameter = Nothing
		Private _NOMBRE_W As WhereParameter = Nothing
		Private _CANTIDAD_W As WhereParameter = Nothing

			''' <summary>
			''' Clears both the cached parameters and the Query's where list. Clearing only the
			''' cache would leave old conditions in the Query. Flushing only the Query would leave
			''' cached parameters that later reads return without adding them again.
			''' </summary>
			Public Sub WhereClauseReset()

				_REFERENCIA_W = Nothing
				_NOMBRE_W = Nothing
				_CANTIDAD_W = Nothing
				Me._entity.Query.FlushWhereParameters()
	
			End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class	
	#End Region	

	#Region "Aggregate Clause"
    ''' <summary>
    ''' Built and cached in the same way as Where, and also dropped by FlushData.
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

    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each property read adds a new AggregateParameter to the Query, so one column can carry
		''' several aggregates.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		
			Public ReadOnly Property REFERENCIA() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property NOMBRE() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property

			Public ReadOnly Property CANTIDAD() As AggregateParameter
				Get
					Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
					Me._clause._entity.Query.AddAggregateParameter(aggParam)
					Return aggParam
				End Get
			End Property


			Private _clause As AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Caches the first aggregate parameter for the column, as the where clause does. The field
		''' names reuse the _W suffix.
		''' </summary>
		Public ReadOnly Property REFERENCIA() As AggregateParameter 
			Get
				If _REFERENCIA_W Is Nothing Then
					_REFERENCIA_W = TearOff.REFERENCIA
				End If
				Return _REFERENCIA_W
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

		Public ReadOnly Property CANTIDAD() As AggregateParameter 
			Get
				If _CANTIDAD_W Is Nothing Then
					_CANTIDAD_W = TearOff.CANTIDAD
				End If
				Return _CANTIDAD_W
			End Get
		End Property

		Private _REFERENCIA_W As AggregateParameter = Nothing
		Private _NOMBRE_W As AggregateParameter = Nothing
		Private _CANTIDAD_W As AggregateParameter = Nothing

		''' <summary>
		''' Must clear both the cache and the Query's aggregate list, for the same reason as
		''' WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

			_REFERENCIA_W = Nothing
			_NOMBRE_W = Nothing
			_CANTIDAD_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	
	#End Region	
		
	''' <summary>
	''' Insert and update send the same three parameters through CreateParameters and differ only in
	''' the procedure they call.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLEQUIVALENCIASInsert]"

        CreateParameters(cmd)

		Return cmd
	
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLEQUIVALENCIASUpdate]"

        CreateParameters(cmd)
		
		Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLEQUIVALENCIASDelete]"

		Dim p As SqlParameter
		' Delete sends only the key. It is bound to the REFERENCIA column so each deleted row
		' passes its own key.
		p = cmd.Parameters.Add(Parameters.REFERENCIA)
		p.SourceColumn = ColumnNames.REFERENCIA
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' SourceColumn links each parameter to a DataRow column, so the adapter fills in the values
	''' for each row. DataRowVersion.Current sends the row's present values, not the values it was
	''' loaded with.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.REFERENCIA)
		p.SourceColumn = ColumnNames.REFERENCIA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CANTIDAD)
		p.SourceColumn = ColumnNames.CANTIDAD
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	
End Class
