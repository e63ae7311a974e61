' Maps one row set of the TBLBANCOS table onto a dOOdads SqlClientEntity, exposing each of the
' eleven VarChar columns as a typed String property plus an "s_" variant that turns database null
' into an empty string. Rows are loaded through two stored procedures, and inserts, updates and
' deletes use three more, whose parameters are bound by SourceColumn to the entity's current row
' values. Query filters and aggregates are built through the lazily created Where and Aggregate
' clause objects. Each clause pushes parameters into the entity's shared Query object as its
' properties are read. Both clauses stay cached on the entity until FlushData discards them, so
' filters set before a flush do not carry over to the clause objects created after it.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers work with a concrete subclass that inherits all the column
''' properties, clause builders and stored procedure commands below.
''' </summary>
Public MustInherit Class _TBLBANCOS
	Inherits SqlClientEntity

		''' <summary>
		''' Both the query source and the mapping name point at the same table, so reads and writes
		''' both target TBLBANCOS.
		''' </summary>
		Public Sub New() 
			Me.QuerySource = "TBLBANCOS"
			Me.MappingName = "TBLBANCOS"
		End Sub

	'=================================================================
	'  	Public Overrides Sub AddNew()
	'=================================================================
	Public Overrides Sub AddNew()
		' Adds no behaviour of its own. It exists as an override point, and anything added here
		' runs after the base has created the new row.
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Drops the cached Where and Aggregate clause objects before the base flush, so the next read
	''' of Where or Aggregate builds a fresh clause with empty per-column caches instead of handing
	''' back parameters tied to the old query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters on the owning entity's Query, one WhereParameter per column, keeping
    ''' the first parameter per column so repeated reads refer to the same condition.
    ''' </summary>
    Public Class WhereClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created once per clause and reused. Only its properties add parameters; the tear-off
		''' object itself holds no per-column state.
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
		''' Each property read here creates and registers a new WhereParameter. Reading CODIGO twice
		''' therefore adds two separate conditions on that column, which is how a caller can filter
		''' one column more than once.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property CODIGO() As WhereParameter
				Get
					' The parameter starts with the Equal operand and the column's SqlParameter
					' shape (VarChar, length 2). A caller can change the operand or value on the
					' returned object afterwards, because it is the same instance registered on
					' the query.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
					' Registration happens on read, not when a value is assigned, so merely
					' touching the property adds the condition to the query.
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

			Public ReadOnly Property SUCURSAL() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SUCURSAL, Parameters.SUCURSAL, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTA, Parameters.CUENTA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property MONEDA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.MONEDA, Parameters.MONEDA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTACONTABLE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTACONTABLE, Parameters.CUENTACONTABLE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CHEQUERADESDE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CHEQUERADESDE, Parameters.CHEQUERADESDE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CHEQUERAHASTA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CHEQUERAHASTA, Parameters.CHEQUERAHASTA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUMEROCHEQUE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMEROCHEQUE, Parameters.NUMEROCHEQUE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property REQUIEREDOSXMIL() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.REQUIEREDOSXMIL, Parameters.REQUIEREDOSXMIL, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ARCHIVOFORMATO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ARCHIVOFORMATO, Parameters.ARCHIVOFORMATO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference used to reach the clause's entity and its Query. It is set only by
			''' the constructor.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' The first read goes through the tear-off and caches the result. Later reads return that
		''' same parameter without registering another one, so setting Where.CODIGO.Value twice
		''' updates a single condition.
		''' </summary>
		Public ReadOnly Property CODIGO() As WhereParameter 
			Get
				If _CODIGO_W Is Nothing Then
					_CODIGO_W = TearOff.CODIGO
				End If
				Return _CODIGO_W
			End Get
		End Property

		''' <summary>
		''' Same caching pattern as CODIGO: one WhereParameter for NOMBRE until WhereClauseReset
		''' clears it.
		''' </summary>
		Public ReadOnly Property NOMBRE() As WhereParameter 
			Get
				If _NOMBRE_W Is Nothing Then
					_NOMBRE_W = TearOff.NOMBRE
				End If
				Return _NOMBRE_W
			End Get
		End Property

		Public ReadOnly Property SUCURSAL() As WhereParameter 
			Get
				If _SUCURSAL_W Is Nothing Then
					_SUCURSAL_W = TearOff.SUCURSAL
				End If
				Return _SUCURSAL_W
			End Get
		End Property

		Public ReadOnly Property CUENTA() As WhereParameter 
			Get
				If _CUENTA_W Is Nothing Then
					_CUENTA_W = TearOff.CUENTA
				End If
				Return _CUENTA_W
			End Get
		End Property

		Public ReadOnly Property MONEDA() As WhereParameter 
			Get
				If _MONEDA_W Is Nothing Then
					_MONEDA_W = TearOff.MONEDA
				End If
				Return _MONEDA_W
			End Get
		End Property

		Public ReadOnly Property CUENTACONTABLE() As WhereParameter 
			Get
				If _CUENTACONTABLE_W Is Nothing Then
					_CUENTACONTABLE_W = TearOff.CUENTACONTABLE
				End If
				Return _CUENTACONTABLE_W
			End Get
		End Property

		Public ReadOnly Property CHEQUERADESDE() As WhereParameter 
			Get
				If _CHEQUERADESDE_W Is Nothing Then
					_CHEQUERADESDE_W = TearOff.CHEQUERADESDE
				End If
				Return _CHEQUERADESDE_W
			End Get
		End Property

		Public ReadOnly Property CHEQUERAHASTA() As WhereParameter 
			Get
				If _CHEQUERAHASTA_W Is Nothing Then
					_CHEQUERAHASTA_W = TearOff.CHEQUERAHASTA
				End If
				Return _CHEQUERAHASTA_W
			End Get
		End Property

		Public ReadOnly Property NUMEROCHEQUE() As WhereParameter 
			Get
				If _NUMEROCHEQUE_W Is Nothing Then
					_NUMEROCHEQUE_W = TearOff.NUMEROCHEQUE
				End If
				Return _NUMEROCHEQUE_W
			End Get
		End Property

		Public ReadOnly Property REQUIEREDOSXMIL() As WhereParameter 
			Get
				If _REQUIEREDOSXMIL_W Is Nothing Then
					_REQUIEREDOSXMIL_W = TearOff.REQUIEREDOSXMIL
				End If
				Return _REQUIEREDOSXMIL_W
			End Get
		End Property

		Public ReadOnly Property ARCHIVOFORMATO() As WhereParameter 
			Get
				If _ARCHIVOFORMATO_W Is Nothing Then
					_ARCHIVOFORMATO_W = TearOff.ARCHIVOFORMATO
				End If
				Return _ARCHIVOFORMATO_W
			End Get
		End Property

		''' <summary>
		''' Per-column caches filled on first property read. Nothing means no condition for that
		''' column has been created through this clause yet.
		''' </summary>
		Private _CODIGO_W As WhereParameter = Nothing
		Private _NOMBRE_W As WhereParameter = Nothing
		Private _SUCURSAL_W As WhereParameter = Nothing
		Private _CUENTA_W As WhereParameter = Nothing
		Private _MONEDA_W As WhereParameter = Nothing
		Private _CUENTACONTABLE_W As WhereParameter = Nothing
		Private _CHEQUERADESDE_W As WhereParameter = Nothing
		Private _CHEQUERAHASTA_W As WhereParameter = Nothing
		Private _NUMEROCHEQUE_W As WhereParameter = Nothing
		Private _REQUIEREDOSXMIL_W As WhereParameter = Nothing
		Private _ARCHIVOFORMATO_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached column parameter and then empties the query's where list. Both steps
		''' are needed: clearing only the caches would leave the old conditions in the query, and
		''' flushing only the query would leave the properties returning parameters that are no
		''' longer registered.
		''' </summary>
		Public Sub WhereClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_SUCURSAL_W = Nothing
		_CUENTA_W = Nothing
		_MONEDA_W = Nothing
		_CUENTACONTABLE_W = Nothing
		_CHEQUERADESDE_W = Nothing
		_CHEQUERAHASTA_W = Nothing
		_NUMEROCHEQUE_W = Nothing
		_REQUIEREDOSXMIL_W = Nothing
		_ARCHIVOFORMATO_W = Nothing
				' Runs after the caches are cleared, so the next column read registers a new
				' parameter on an empty where list.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity as BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class
	

	''' <summary>
	''' Created on first use and then reused, so successive reads of Where share the same column
	''' caches until FlushData sets the field back to Nothing.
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
	''' Cleared by FlushData; it holds the only reference the entity keeps to its WhereClause.
	''' </summary>
	Private _whereClause as WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate columns: each column gets one cached AggregateParameter
    ''' registered on the entity's Query, and the tear-off adds a fresh one per read.
    ''' </summary>
    Public class AggregateClause

        ''' <summary>
        ''' Each read creates and registers a new AggregateParameter, so it can request several
        ''' aggregates over one column, for example a count and a maximum on CUENTA.
        ''' </summary>
        Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		Public ReadOnly Property CODIGO() As AggregateParameter
				Get
					' Unlike the where parameters, no operand is given here; only the column name
					' and the SqlParameter shape are passed.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
					' Registered immediately on read, as with the where tear-off, so an unused
					' read still adds an aggregate entry to the query.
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

			Public ReadOnly Property SUCURSAL() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SUCURSAL, Parameters.SUCURSAL)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTA, Parameters.CUENTA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property MONEDA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MONEDA, Parameters.MONEDA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CUENTACONTABLE() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTACONTABLE, Parameters.CUENTACONTABLE)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CHEQUERADESDE() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CHEQUERADESDE, Parameters.CHEQUERADESDE)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CHEQUERAHASTA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CHEQUERAHASTA, Parameters.CHEQUERAHASTA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUMEROCHEQUE() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMEROCHEQUE, Parameters.NUMEROCHEQUE)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property REQUIEREDOSXMIL() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REQUIEREDOSXMIL, Parameters.REQUIEREDOSXMIL)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ARCHIVOFORMATO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ARCHIVOFORMATO, Parameters.ARCHIVOFORMATO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
		
	Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' A single tear-off per aggregate clause, created lazily and shared by all column
		''' properties below.
		''' </summary>
		Public ReadOnly Property TearOff() As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffAggregateParameter(Me)
				End If
				Return _tearOff
			End Get
		End Property
		
		''' <summary>
		''' Caches the first AggregateParameter for CODIGO. Repeated reads change that one entry
		''' instead of adding new aggregates.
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

		Public ReadOnly Property SUCURSAL() As AggregateParameter 
			Get
				If _SUCURSAL_W Is Nothing Then
					_SUCURSAL_W = TearOff.SUCURSAL
				End If
				Return _SUCURSAL_W
			End Get
		End Property

		Public ReadOnly Property CUENTA() As AggregateParameter 
			Get
				If _CUENTA_W Is Nothing Then
					_CUENTA_W = TearOff.CUENTA
				End If
				Return _CUENTA_W
			End Get
		End Property

		Public ReadOnly Property MONEDA() As AggregateParameter 
			Get
				If _MONEDA_W Is Nothing Then
					_MONEDA_W = TearOff.MONEDA
				End If
				Return _MONEDA_W
			End Get
		End Property

		Public ReadOnly Property CUENTACONTABLE() As AggregateParameter 
			Get
				If _CUENTACONTABLE_W Is Nothing Then
					_CUENTACONTABLE_W = TearOff.CUENTACONTABLE
				End If
				Return _CUENTACONTABLE_W
			End Get
		End Property

		Public ReadOnly Property CHEQUERADESDE() As AggregateParameter 
			Get
				If _CHEQUERADESDE_W Is Nothing Then
					_CHEQUERADESDE_W = TearOff.CHEQUERADESDE
				End If
				Return _CHEQUERADESDE_W
			End Get
		End Property

		Public ReadOnly Property CHEQUERAHASTA() As AggregateParameter 
			Get
				If _CHEQUERAHASTA_W Is Nothing Then
					_CHEQUERAHASTA_W = TearOff.CHEQUERAHASTA
				End If
				Return _CHEQUERAHASTA_W
			End Get
		End Property

		Public ReadOnly Property NUMEROCHEQUE() As AggregateParameter 
			Get
				If _NUMEROCHEQUE_W Is Nothing Then
					_NUMEROCHEQUE_W = TearOff.NUMEROCHEQUE
				End If
				Return _NUMEROCHEQUE_W
			End Get
		End Property

		Public ReadOnly Property REQUIEREDOSXMIL() As AggregateParameter 
			Get
				If _REQUIEREDOSXMIL_W Is Nothing Then
					_REQUIEREDOSXMIL_W = TearOff.REQUIEREDOSXMIL
				End If
				Return _REQUIEREDOSXMIL_W
			End Get
		End Property

		Public ReadOnly Property ARCHIVOFORMATO() As AggregateParameter 
			Get
				If _ARCHIVOFORMATO_W Is Nothing Then
					_ARCHIVOFORMATO_W = TearOff.ARCHIVOFORMATO
				End If
				Return _ARCHIVOFORMATO_W
			End Get
		End Property

		''' <summary>
		''' Per-column aggregate caches. Each stays Nothing until its property is first read, and is
		''' set back to Nothing by AggregateClauseReset.
		''' </summary>
		Private _CODIGO_W As AggregateParameter = Nothing
		Private _NOMBRE_W As AggregateParameter = Nothing
		Private _SUCURSAL_W As AggregateParameter = Nothing
		Private _CUENTA_W As AggregateParameter = Nothing
		Private _MONEDA_W As AggregateParameter = Nothing
		Private _CUENTACONTABLE_W As AggregateParameter = Nothing
		Private _CHEQUERADESDE_W As AggregateParameter = Nothing
		Private _CHEQUERAHASTA_W As AggregateParameter = Nothing
		Private _NUMEROCHEQUE_W As AggregateParameter = Nothing
		Private _REQUIEREDOSXMIL_W As AggregateParameter = Nothing
		Private _ARCHIVOFORMATO_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears every aggregate cache and then the query's aggregate list together, keeping the
		''' cached parameters and the registered parameters in step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_CODIGO_W = Nothing
		_NOMBRE_W = Nothing
		_SUCURSAL_W = Nothing
		_CUENTA_W = Nothing
		_MONEDA_W = Nothing
		_CUENTACONTABLE_W = Nothing
		_CHEQUERADESDE_W = Nothing
		_CHEQUERAHASTA_W = Nothing
		_NUMEROCHEQUE_W = Nothing
		_REQUIEREDOSXMIL_W = Nothing
		_ARCHIVOFORMATO_W = Nothing
				' After this, the next property read registers a new parameter on an empty
				' aggregate list.
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity as BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class
	
	''' <summary>
	''' Lazily built and cached like Where, and likewise dropped by FlushData.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause		
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)	
			End If
	
			Return _aggregateClause
		End Get
	End Property
	
	Private _aggregateClause as AggregateClause = nothing
#End Region	

	''' <summary>
	''' Builds the insert command that the base class uses when saving new rows. It only describes
	''' the call; the base supplies the connection and runs it.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' The schema prefix and procedure name are joined inside one pair of square brackets, so
		' the whole string is passed to SQL Server as a single bracketed name.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLBANCOSInsert]" 
	
		' Insert and update share one parameter builder, so both procedures must accept the same
		' eleven parameters by name.
		CreateParameters(cmd)
		
		
		Return cmd
	
	End Function
	
	''' <summary>
	''' Gets the same full column parameter set as insert, so the update procedure receives every
	''' column, including CODIGO, on each saved row.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLBANCOSUpdate]" 
	
		' All parameters read DataRowVersion.Current, so the update is sent the edited values. No
		' original-version parameter is added here for concurrency checks.
		CreateParameters(cmd) 
		
		Return cmd
	
	End Function
	
	''' <summary>
	''' Only the CODIGO key column is passed to the delete procedure; no other column values are
	''' sent.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLBANCOSDelete]" 
	
		Dim p As SqlParameter
		' Adds the key parameter with its declared VarChar length of 2.
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		' The value is read from the row's Current version when the command runs.
		p.SourceVersion = DataRowVersion.Current

		
		Return cmd
	
	End Function	

	''' <summary>
	''' Adds one parameter per column, each tied by SourceColumn to the column of the same name. At
	''' save time each parameter takes its value from the row's current version, so no values are
	''' copied here.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' A new SqlParameter instance comes back from each Parameters property read, so this
		' command gets its own objects that are not shared with other commands.
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		' Current rather than Original, so the procedures see the values as last set through the
		' properties.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBRE)
		p.SourceColumn = ColumnNames.NOMBRE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SUCURSAL)
		p.SourceColumn = ColumnNames.SUCURSAL
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CUENTA)
		p.SourceColumn = ColumnNames.CUENTA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MONEDA)
		p.SourceColumn = ColumnNames.MONEDA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CUENTACONTABLE)
		p.SourceColumn = ColumnNames.CUENTACONTABLE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CHEQUERADESDE)
		p.SourceColumn = ColumnNames.CHEQUERADESDE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CHEQUERAHASTA)
		p.SourceColumn = ColumnNames.CHEQUERAHASTA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NUMEROCHEQUE)
		p.SourceColumn = ColumnNames.NUMEROCHEQUE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.REQUIEREDOSXMIL)
		p.SourceColumn = ColumnNames.REQUIEREDOSXMIL
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ARCHIVOFORMATO)
		p.SourceColumn = ColumnNames.ARCHIVOFORMATO
		p.SourceVersion = DataRowVersion.Current


	End Sub
	
    ''' <summary>
    ''' Describes the stored procedure parameters: name, VarChar type and maximum length for each
    ''' column. These declared lengths are the only column size rules this class records.
    ''' </summary>
    Protected Class Parameters 
		
		Public Shared ReadOnly Property CODIGO As SqlParameter
			Get
				' Returns a new instance on each read. This matters because an ADO.NET
				' SqlParameter can belong to only one parameter collection at a time, and these
				' values feed several commands and clause objects.
				Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 2)
			End Get
		End Property

		Public Shared ReadOnly Property NOMBRE As SqlParameter
			Get
				Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 30)
			End Get
		End Property

		Public Shared ReadOnly Property SUCURSAL As SqlParameter
			Get
				Return New SqlParameter("@SUCURSAL", SqlDbType.VarChar, 15)
			End Get
		End Property

		Public Shared ReadOnly Property CUENTA As SqlParameter
			Get
				Return New SqlParameter("@CUENTA", SqlDbType.VarChar, 14)
			End Get
		End Property

		Public Shared ReadOnly Property MONEDA As SqlParameter
			Get
				Return New SqlParameter("@MONEDA", SqlDbType.VarChar, 2)
			End Get
		End Property

		Public Shared ReadOnly Property CUENTACONTABLE As SqlParameter
			Get
				Return New SqlParameter("@CUENTACONTABLE", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property CHEQUERADESDE As SqlParameter
			Get
				Return New SqlParameter("@CHEQUERADESDE", SqlDbType.VarChar, 8)
			End Get
		End Property

		Public Shared ReadOnly Property CHEQUERAHASTA As SqlParameter
			Get
				Return New SqlParameter("@CHEQUERAHASTA", SqlDbType.VarChar, 8)
			End Get
		End Property

		Public Shared ReadOnly Property NUMEROCHEQUE As SqlParameter
			Get
				Return New SqlParameter("@NUMEROCHEQUE", SqlDbType.VarChar, 8)
			End Get
		End Property

		Public Shared ReadOnly Property REQUIEREDOSXMIL As SqlParameter
			Get
				' Declared with a maximum length of 4 characters.
				Return New SqlParameter("@REQUIEREDOSXMIL", SqlDbType.VarChar, 4)
			End Get
		End Property

		Public Shared ReadOnly Property ARCHIVOFORMATO As SqlParameter
			Get
				' The widest parameter in the table, at 70 characters.
				Return New SqlParameter("@ARCHIVOFORMATO", SqlDbType.VarChar, 70)
			End Get
		End Property

	End Class
	
    ''' <summary>
    ''' Database column names used as keys into the row data and as SourceColumn values for the
    ''' command parameters.
    ''' </summary>
    Public class ColumnNames
		
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const SUCURSAL As String = "SUCURSAL"
        Public Const CUENTA As String = "CUENTA"
        Public Const MONEDA As String = "MONEDA"
        Public Const CUENTACONTABLE As String = "CUENTACONTABLE"
        Public Const CHEQUERADESDE As String = "CHEQUERADESDE"
        Public Const CHEQUERAHASTA As String = "CHEQUERAHASTA"
        Public Const NUMEROCHEQUE As String = "NUMEROCHEQUE"
        Public Const REQUIEREDOSXMIL As String = "REQUIEREDOSXMIL"
        Public Const ARCHIVOFORMATO As String = "ARCHIVOFORMATO"

		''' <summary>
		''' Maps a column name to its property name through a shared Hashtable built on first call.
		''' For this table every entry maps a name to the same string, for example "MONEDA" to
		''' "MONEDA".
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled only when the field is Nothing, so the eleven entries are built
			' once per process and reused by later calls.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(CODIGO) = _TBLBANCOS.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLBANCOS.PropertyNames.NOMBRE
				ht(SUCURSAL) = _TBLBANCOS.PropertyNames.SUCURSAL
				ht(CUENTA) = _TBLBANCOS.PropertyNames.CUENTA
				ht(MONEDA) = _TBLBANCOS.PropertyNames.MONEDA
				ht(CUENTACONTABLE) = _TBLBANCOS.PropertyNames.CUENTACONTABLE
				ht(CHEQUERADESDE) = _TBLBANCOS.PropertyNames.CHEQUERADESDE
				ht(CHEQUERAHASTA) = _TBLBANCOS.PropertyNames.CHEQUERAHASTA
				ht(NUMEROCHEQUE) = _TBLBANCOS.PropertyNames.NUMEROCHEQUE
				ht(REQUIEREDOSXMIL) = _TBLBANCOS.PropertyNames.REQUIEREDOSXMIL
				ht(ARCHIVOFORMATO) = _TBLBANCOS.PropertyNames.ARCHIVOFORMATO

			End If
			
			' An unrecognised column name finds no entry, and the conversion yields Nothing rather
			' than throwing. Callers must therefore handle a Nothing result.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared across all instances and separate from the Hashtable of the same name in
		''' PropertyNames.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
		
    End Class
	
    ''' <summary>
    ''' Property names used for reverse lookups. They currently match the column names one to one.
    ''' </summary>
    Public class PropertyNames
		
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const SUCURSAL As String = "SUCURSAL"
        Public Const CUENTA As String = "CUENTA"
        Public Const MONEDA As String = "MONEDA"
        Public Const CUENTACONTABLE As String = "CUENTACONTABLE"
        Public Const CHEQUERADESDE As String = "CHEQUERADESDE"
        Public Const CHEQUERAHASTA As String = "CHEQUERAHASTA"
        Public Const NUMEROCHEQUE As String = "NUMEROCHEQUE"
        Public Const REQUIEREDOSXMIL As String = "REQUIEREDOSXMIL"
        Public Const ARCHIVOFORMATO As String = "ARCHIVOFORMATO"

		''' <summary>
		''' Builds its own shared Hashtable lazily in the same way as ToPropertyName, but keyed by
		''' property name.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(CODIGO) = _TBLBANCOS.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLBANCOS.ColumnNames.NOMBRE
				ht(SUCURSAL) = _TBLBANCOS.ColumnNames.SUCURSAL
				ht(CUENTA) = _TBLBANCOS.ColumnNames.CUENTA
				ht(MONEDA) = _TBLBANCOS.ColumnNames.MONEDA
				ht(CUENTACONTABLE) = _TBLBANCOS.ColumnNames.CUENTACONTABLE
				ht(CHEQUERADESDE) = _TBLBANCOS.ColumnNames.CHEQUERADESDE
				ht(CHEQUERAHASTA) = _TBLBANCOS.ColumnNames.CHEQUERAHASTA
				ht(NUMEROCHEQUE) = _TBLBANCOS.ColumnNames.NUMEROCHEQUE
				ht(REQUIEREDOSXMIL) = _TBLBANCOS.ColumnNames.REQUIEREDOSXMIL
				ht(ARCHIVOFORMATO) = _TBLBANCOS.ColumnNames.ARCHIVOFORMATO

			End If
			
			' Returns Nothing for a name that is not one of the eleven properties, for example an
			' "s_" string property name.
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
		
    End Class
	
    ''' <summary>
    ''' Names of the "s_" string wrapper properties. Each is the plain property name with an "s_"
    ''' prefix, for example "s_CUENTA" for CUENTA.
    ''' </summary>
    Public class StringPropertyNames
		
        Public Const CODIGO As String = "s_CODIGO"
        Public Const NOMBRE As String = "s_NOMBRE"
        Public Const SUCURSAL As String = "s_SUCURSAL"
        Public Const CUENTA As String = "s_CUENTA"
        Public Const MONEDA As String = "s_MONEDA"
        Public Const CUENTACONTABLE As String = "s_CUENTACONTABLE"
        Public Const CHEQUERADESDE As String = "s_CHEQUERADESDE"
        Public Const CHEQUERAHASTA As String = "s_CHEQUERAHASTA"
        Public Const NUMEROCHEQUE As String = "s_NUMEROCHEQUE"
        Public Const REQUIEREDOSXMIL As String = "s_REQUIEREDOSXMIL"
        Public Const ARCHIVOFORMATO As String = "s_ARCHIVOFORMATO"

    End Class
	
#Region "String Properties"
	
		''' <summary>
		''' Exposes CODIGO so that a null column reads as an empty string, and so that writing an
		''' empty string stores null.
		''' </summary>
		Public Overridable Property s_CODIGO As String
			Get
				' Checked first so that a null column never reaches the base string getter.
				If Me.IsColumnNull(ColumnNames.CODIGO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CODIGO)
				End If
			End Get
			Set
				' VB's = operator treats Nothing as equal to an empty string, so assigning either
				' "" or Nothing stores a database null. Because of this, the wrapper cannot store
				' an empty string, and reading back gives "" for both cases.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CODIGO)
				Else
					' The converted value is written through the Overridable CODIGO property, not
					' stored directly, so a subclass override of CODIGO also runs for writes made
					' through s_CODIGO.
					Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null-to-empty mapping as s_CODIGO, applied to NOMBRE.
		''' </summary>
		Public Overridable Property s_NOMBRE As String
			Get
				If Me.IsColumnNull(ColumnNames.NOMBRE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NOMBRE)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NOMBRE)
				Else
					Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, value)
				End If
			End Set
		End Property

		Public Overridable Property s_SUCURSAL As String
			Get
				If Me.IsColumnNull(ColumnNames.SUCURSAL) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.SUCURSAL)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.SUCURSAL)
				Else
					Me.SUCURSAL = MyBase.SetStringAsString(ColumnNames.SUCURSAL, value)
				End If
			End Set
		End Property

		Public Overridable Property s_CUENTA As String
			Get
				If Me.IsColumnNull(ColumnNames.CUENTA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CUENTA)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CUENTA)
				Else
					Me.CUENTA = MyBase.SetStringAsString(ColumnNames.CUENTA, value)
				End If
			End Set
		End Property

		Public Overridable Property s_MONEDA As String
			Get
				If Me.IsColumnNull(ColumnNames.MONEDA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.MONEDA)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.MONEDA)
				Else
					Me.MONEDA = MyBase.SetStringAsString(ColumnNames.MONEDA, value)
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
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CUENTACONTABLE)
				Else
					Me.CUENTACONTABLE = MyBase.SetStringAsString(ColumnNames.CUENTACONTABLE, value)
				End If
			End Set
		End Property

		Public Overridable Property s_CHEQUERADESDE As String
			Get
				If Me.IsColumnNull(ColumnNames.CHEQUERADESDE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CHEQUERADESDE)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CHEQUERADESDE)
				Else
					' Routed through the Overridable CHEQUERADESDE property, so any subclass logic
					' on that property also applies here.
					Me.CHEQUERADESDE = MyBase.SetStringAsString(ColumnNames.CHEQUERADESDE, value)
				End If
			End Set
		End Property

		Public Overridable Property s_CHEQUERAHASTA As String
			Get
				If Me.IsColumnNull(ColumnNames.CHEQUERAHASTA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CHEQUERAHASTA)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CHEQUERAHASTA)
				Else
					Me.CHEQUERAHASTA = MyBase.SetStringAsString(ColumnNames.CHEQUERAHASTA, value)
				End If
			End Set
		End Property

		Public Overridable Property s_NUMEROCHEQUE As String
			Get
				If Me.IsColumnNull(ColumnNames.NUMEROCHEQUE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NUMEROCHEQUE)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NUMEROCHEQUE)
				Else
					Me.NUMEROCHEQUE = MyBase.SetStringAsString(ColumnNames.NUMEROCHEQUE, value)
				End If
			End Set
		End Property

		Public Overridable Property s_REQUIEREDOSXMIL As String
			Get
				If Me.IsColumnNull(ColumnNames.REQUIEREDOSXMIL) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.REQUIEREDOSXMIL)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.REQUIEREDOSXMIL)
				Else
					Me.REQUIEREDOSXMIL = MyBase.SetStringAsString(ColumnNames.REQUIEREDOSXMIL, value)
				End If
			End Set
		End Property

		Public Overridable Property s_ARCHIVOFORMATO As String
			Get
				If Me.IsColumnNull(ColumnNames.ARCHIVOFORMATO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.ARCHIVOFORMATO)
				End If
			End Get
			Set
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ARCHIVOFORMATO)
				Else
					' Routes through ARCHIVOFORMATO; an empty or Nothing value is stored as null
					' instead, as in the other wrappers.
					Me.ARCHIVOFORMATO = MyBase.SetStringAsString(ColumnNames.ARCHIVOFORMATO, value)
				End If
			End Set
		End Property

#End Region

	
	''' <summary>
	''' Typed access to the key column. Unlike s_CODIGO, no null-to-empty mapping is done here;
	''' handling of null is left to the base getter.
	''' </summary>
	Public Overridable Property CODIGO As String
		Get
			' Reads the column value straight from the current row through the base string
			' accessor.
			Return MyBase.GetString(ColumnNames.CODIGO)
		End Get
		Set
			' Writes the value unchanged. An empty string is stored as an empty string here,
			' whereas s_CODIGO would store null.
			MyBase.SetString(ColumnNames.CODIGO, Value)
		End Set
	End Property

	Public Overridable Property NOMBRE As String
		Get
			Return MyBase.GetString(ColumnNames.NOMBRE)
		End Get
		Set
			MyBase.SetString(ColumnNames.NOMBRE, Value)
		End Set
	End Property

	Public Overridable Property SUCURSAL As String
		Get
			Return MyBase.GetString(ColumnNames.SUCURSAL)
		End Get
		Set
			MyBase.SetString(ColumnNames.SUCURSAL, Value)
		End Set
	End Property

	Public Overridable Property CUENTA As String
		Get
			Return MyBase.GetString(ColumnNames.CUENTA)
		End Get
		Set
			MyBase.SetString(ColumnNames.CUENTA, Value)
		End Set
	End Property

	Public Overridable Property MONEDA As String
		Get
			Return MyBase.GetString(ColumnNames.MONEDA)
		End Get
		Set
			MyBase.SetString(ColumnNames.MONEDA, Value)
		End Set
	End Property

	Public Overridable Property CUENTACONTABLE As String
		Get
			Return MyBase.GetString(ColumnNames.CUENTACONTABLE)
		End Get
		Set
			MyBase.SetString(ColumnNames.CUENTACONTABLE, Value)
		End Set
	End Property

	Public Overridable Property CHEQUERADESDE As String
		Get
			Return MyBase.GetString(ColumnNames.CHEQUERADESDE)
		End Get
		Set
			MyBase.SetString(ColumnNames.CHEQUERADESDE, Value)
		End Set
	End Property

	Public Overridable Property CHEQUERAHASTA As String
		Get
			Return MyBase.GetString(ColumnNames.CHEQUERAHASTA)
		End Get
		Set
			MyBase.SetString(ColumnNames.CHEQUERAHASTA, Value)
		End Set
	End Property

	Public Overridable Property NUMEROCHEQUE As String
		Get
			Return MyBase.GetString(ColumnNames.NUMEROCHEQUE)
		End Get
		Set
			MyBase.SetString(ColumnNames.NUMEROCHEQUE, Value)
		End Set
	End Property

	Public Overridable Property REQUIEREDOSXMIL As String
		Get
			Return MyBase.GetString(ColumnNames.REQUIEREDOSXMIL)
		End Get
		Set
			MyBase.SetString(ColumnNames.REQUIEREDOSXMIL, Value)
		End Set
	End Property

	''' <summary>
	''' Plain typed access to the 70-character ARCHIVOFORMATO column. Length is checked only by the
	''' declared parameter size when the row is saved.
	''' </summary>
	Public Overridable Property ARCHIVOFORMATO As String
		Get
			Return MyBase.GetString(ColumnNames.ARCHIVOFORMATO)
		End Get
		Set
			MyBase.SetString(ColumnNames.ARCHIVOFORMATO, Value)
		End Set
	End Property


	''' <summary>
	''' Loads every row returned by the load-all procedure into the entity. The Boolean result comes
	''' straight from the base LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' No parameters are sent; the procedure takes none.
		Dim params As ListDictionary = Nothing
		
		' Runs as a stored procedure, with its name built the same bracketed way as the insert,
		' update and delete commands.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLBANCOSLoadAll]", params, CommandType.StoredProcedure)
		
	End Function
	
	''' <summary>
	''' Overridable, so a subclass can change how a single bank row is fetched by its CODIGO key.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey( _
				ByVal CODIGO As String) As Boolean

		Dim params As ListDictionary = New ListDictionary
		' The key is a SqlParameter object whose value is the given CODIGO. The parameter carries
		' the VarChar length of 2 declared in Parameters.
		params.Add(_TBLBANCOS.Parameters.CODIGO, CODIGO)

		' Returns whatever the base LoadFromSql reports for this procedure call. Any new procedure
		' must use the same bracketed name pattern.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLBANCOSLoadByPrimaryKey]", params, CommandType.StoredProcedure)

	End Function


End Class
