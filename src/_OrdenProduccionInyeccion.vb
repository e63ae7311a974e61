' Maps rows of the OrdenProduccionInyeccion table onto typed properties and runs named stored
' procedures to load, insert, update and delete them, using the dOOdads SqlClientEntity base
' class. Reads go through LoadAll or LoadByPrimaryKey, which pass a procedure name and a
' ListDictionary of SqlParameter keys and values to LoadFromSql. Writes go through the
' Get...Command overrides, whose parameters are tied to row columns by SourceColumn so each row
' can fill them. The Where and Aggregate properties lazily build clause objects that add
' parameters to the entity's Query, and FlushData discards both so the next query starts from
' empty clauses. ColumnNames, PropertyNames and StringPropertyNames hold the twelve field names,
' and Parameters creates a new SqlParameter for a field each time it is read.
#Region "Namespaces"
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Declared MustInherit, so it is used through a derived class. Every column accessor here is
''' Overridable, so that derived class can change how a field is read or written.
''' </summary>
Public MustInherit Class _OrdenProduccionInyeccion
	Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName both hold the same table name, and the base class reads both, so
	''' a table rename must change both strings.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "OrdenProduccionInyeccion"
		Me.MappingName = "OrdenProduccionInyeccion"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds WHERE conditions for the owning entity. Each cached column property returns the same
    ''' WhereParameter on repeated reads, so two separate reads of Where.Fecha set up one condition
    ''' rather than two. TearOff is the way to get a second condition on the same column.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is kept so that both the cached and the tear-off accessors can register
        ''' parameters on entity.Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "TearOff's"
		''' <summary>
		''' Tear-off accessors create and register a new WhereParameter on every read and never
		''' cache it. Example: reading TearOff.Fecha twice adds two Fecha conditions to the query,
		''' which lets a caller bound a date from both sides, while reading Where.Fecha twice adds
		''' only one.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
	
	
			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					' The condition is built from the column name, a new typed SqlParameter from
					' Parameters and the Equal operand. It is registered with the entity's query
					' before it is returned, so the caller receives the same object that was
					' passed to the query.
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

			Public ReadOnly Property Ejecuta() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ejecuta, Parameters.Ejecuta, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Referencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FechaEntregada() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FechaEntregada, Parameters.FechaEntregada, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FechaDespachada() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FechaDespachada, Parameters.FechaDespachada, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tipo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tipo, Parameters.Tipo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CantidadProgramada() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CantidadProgramada, Parameters.CantidadProgramada, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property LotePolicarbonato() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.LotePolicarbonato, Parameters.LotePolicarbonato, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property UnidadesFaltantes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.UnidadesFaltantes, Parameters.UnidadesFaltantes, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property UnidadesDespachadas() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.UnidadesDespachadas, Parameters.UnidadesDespachadas, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference to the clause. The nested class reaches the owning entity's Query
			''' through the clause's private _entity field, which it is allowed to read.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' Created on first read and reused for the life of the clause. It holds only the clause
		''' reference, so a single instance serves every tear-off read.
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
#End Region 	

		''' <summary>
		''' Cached accessor. The first read adds a condition through TearOff and stores it, and
		''' later reads return the stored one without adding another. WhereClauseReset or FlushData
		''' clears the cache. The other eleven column properties below follow the same pattern.
		''' </summary>
		Public ReadOnly Property Consecutivo() As WhereParameter 
			Get
				' The Nothing test is the only guard, so the tear-off is called at most once per
				' column between resets.
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property

		''' <summary>
		''' Same lazy pattern for the Fecha column: one registered condition per reset cycle.
		''' </summary>
		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Ejecuta() As WhereParameter 
			Get
				If _Ejecuta_W Is Nothing Then
					_Ejecuta_W = TearOff.Ejecuta
				End If
				Return _Ejecuta_W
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

		Public ReadOnly Property Referencia() As WhereParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
			End Get
		End Property

		''' <summary>
		''' FechaEntregada and FechaDespachada each get their own slot, so conditions on the two
		''' date columns never share an object.
		''' </summary>
		Public ReadOnly Property FechaEntregada() As WhereParameter 
			Get
				If _FechaEntregada_W Is Nothing Then
					_FechaEntregada_W = TearOff.FechaEntregada
				End If
				Return _FechaEntregada_W
			End Get
		End Property

		Public ReadOnly Property FechaDespachada() As WhereParameter 
			Get
				If _FechaDespachada_W Is Nothing Then
					_FechaDespachada_W = TearOff.FechaDespachada
				End If
				Return _FechaDespachada_W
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

		Public ReadOnly Property CantidadProgramada() As WhereParameter 
			Get
				If _CantidadProgramada_W Is Nothing Then
					_CantidadProgramada_W = TearOff.CantidadProgramada
				End If
				Return _CantidadProgramada_W
			End Get
		End Property

		Public ReadOnly Property LotePolicarbonato() As WhereParameter 
			Get
				If _LotePolicarbonato_W Is Nothing Then
					_LotePolicarbonato_W = TearOff.LotePolicarbonato
				End If
				Return _LotePolicarbonato_W
			End Get
		End Property

		Public ReadOnly Property UnidadesFaltantes() As WhereParameter 
			Get
				If _UnidadesFaltantes_W Is Nothing Then
					_UnidadesFaltantes_W = TearOff.UnidadesFaltantes
				End If
				Return _UnidadesFaltantes_W
			End Get
		End Property

		Public ReadOnly Property UnidadesDespachadas() As WhereParameter 
			Get
				If _UnidadesDespachadas_W Is Nothing Then
					_UnidadesDespachadas_W = TearOff.UnidadesDespachadas
				End If
				Return _UnidadesDespachadas_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column for the cached Where accessors. Nothing means that column has
		''' not yet received a condition through the cached path.
		''' </summary>
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Ejecuta_W As WhereParameter = Nothing
		Private _Aprobo_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _FechaEntregada_W As WhereParameter = Nothing
		Private _FechaDespachada_W As WhereParameter = Nothing
		Private _Tipo_W As WhereParameter = Nothing
		Private _CantidadProgramada_W As WhereParameter = Nothing
		Private _LotePolicarbonato_W As WhereParameter = Nothing
		Private _UnidadesFaltantes_W As WhereParameter = Nothing
		Private _UnidadesDespachadas_W As WhereParameter = Nothing

			''' <summary>
			''' Clears every cache slot and then flushes the query's where parameters. Both steps
			''' are needed. Flushing alone would leave Where.Fecha returning an object that was
			''' removed from the query. Clearing alone would leave the old conditions in the query.
			''' </summary>
			Public Sub WhereClauseReset()

			_Consecutivo_W = Nothing
			_Fecha_W = Nothing
			_Ejecuta_W = Nothing
			_Aprobo_W = Nothing
			_Referencia_W = Nothing
			_FechaEntregada_W = Nothing
			_FechaDespachada_W = Nothing
			_Tipo_W = Nothing
			_CantidadProgramada_W = Nothing
			_LotePolicarbonato_W = Nothing
			_UnidadesFaltantes_W = Nothing
			_UnidadesDespachadas_W = Nothing
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
		''' <summary>
		''' Owning entity, set once in the constructor and used only to reach its Query.
		''' </summary>
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Creates one WhereClause per entity on first read and returns it afterwards. FlushData sets
    ''' the field back to Nothing, so the next read starts with empty caches.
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
    ''' Mirrors WhereClause for aggregates. Cached column accessors register one AggregateParameter
    ''' per column, tear-off accessors register a new one on every read, and AggregateClauseReset
    ''' clears both the caches and the query's aggregate list.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "TearOff's"
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
	
	
			Public ReadOnly Property Consecutivo() As AggregateParameter
				Get
					' Built from only the column name and a new typed SqlParameter, with no
					' operand. The local is named where but holds an AggregateParameter, which is
					' registered before it is returned.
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

			Public ReadOnly Property Ejecuta() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ejecuta, Parameters.Ejecuta)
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

			Public ReadOnly Property Referencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Referencia, Parameters.Referencia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FechaEntregada() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FechaEntregada, Parameters.FechaEntregada)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FechaDespachada() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FechaDespachada, Parameters.FechaDespachada)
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

			Public ReadOnly Property CantidadProgramada() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CantidadProgramada, Parameters.CantidadProgramada)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property LotePolicarbonato() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.LotePolicarbonato, Parameters.LotePolicarbonato)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property UnidadesFaltantes() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UnidadesFaltantes, Parameters.UnidadesFaltantes)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property UnidadesDespachadas() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UnidadesDespachadas, Parameters.UnidadesDespachadas)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Back-reference used to reach the entity's Query through the clause's private _entity
			''' field.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' Created on first read and then reused. It holds only the clause reference.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffAggregateParameter
#End Region 	
		
		''' <summary>
		''' Example: reading Aggregate.Consecutivo twice registers a single aggregate on
		''' Consecutivo, while reading Aggregate.TearOff.Consecutivo twice registers two.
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

		Public ReadOnly Property Ejecuta() As AggregateParameter
			Get
				If _Ejecuta_W Is Nothing Then
					_Ejecuta_W = TearOff.Ejecuta
				End If
				Return _Ejecuta_W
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

		Public ReadOnly Property Referencia() As AggregateParameter
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
			End Get
		End Property

		Public ReadOnly Property FechaEntregada() As AggregateParameter
			Get
				If _FechaEntregada_W Is Nothing Then
					_FechaEntregada_W = TearOff.FechaEntregada
				End If
				Return _FechaEntregada_W
			End Get
		End Property

		Public ReadOnly Property FechaDespachada() As AggregateParameter
			Get
				If _FechaDespachada_W Is Nothing Then
					_FechaDespachada_W = TearOff.FechaDespachada
				End If
				Return _FechaDespachada_W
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

		Public ReadOnly Property CantidadProgramada() As AggregateParameter
			Get
				If _CantidadProgramada_W Is Nothing Then
					_CantidadProgramada_W = TearOff.CantidadProgramada
				End If
				Return _CantidadProgramada_W
			End Get
		End Property

		Public ReadOnly Property LotePolicarbonato() As AggregateParameter
			Get
				If _LotePolicarbonato_W Is Nothing Then
					_LotePolicarbonato_W = TearOff.LotePolicarbonato
				End If
				Return _LotePolicarbonato_W
			End Get
		End Property

		Public ReadOnly Property UnidadesFaltantes() As AggregateParameter
			Get
				If _UnidadesFaltantes_W Is Nothing Then
					_UnidadesFaltantes_W = TearOff.UnidadesFaltantes
				End If
				Return _UnidadesFaltantes_W
			End Get
		End Property

		Public ReadOnly Property UnidadesDespachadas() As AggregateParameter
			Get
				If _UnidadesDespachadas_W Is Nothing Then
					_UnidadesDespachadas_W = TearOff.UnidadesDespachadas
				End If
				Return _UnidadesDespachadas_W
			End Get
		End Property

		''' <summary>
		''' Cache slots for the aggregate accessors. They have the same names as the WhereClause
		''' slots but are separate fields of a separate class.
		''' </summary>
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Ejecuta_W As AggregateParameter = Nothing
		Private _Aprobo_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _FechaEntregada_W As AggregateParameter = Nothing
		Private _FechaDespachada_W As AggregateParameter = Nothing
		Private _Tipo_W As AggregateParameter = Nothing
		Private _CantidadProgramada_W As AggregateParameter = Nothing
		Private _LotePolicarbonato_W As AggregateParameter = Nothing
		Private _UnidadesFaltantes_W As AggregateParameter = Nothing
		Private _UnidadesDespachadas_W As AggregateParameter = Nothing

			''' <summary>
			''' The same two-part reset as WhereClauseReset, applied to the aggregate cache slots
			''' and the query's aggregate parameters.
			''' </summary>
			Public Sub AggregateClauseReset()

		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Ejecuta_W = Nothing
		_Aprobo_W = Nothing
		_Referencia_W = Nothing
		_FechaEntregada_W = Nothing
		_FechaDespachada_W = Nothing
		_Tipo_W = Nothing
		_CantidadProgramada_W = Nothing
		_LotePolicarbonato_W = Nothing
		_UnidadesFaltantes_W = Nothing
		_UnidadesDespachadas_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

			End Sub
	
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Created lazily, one per entity, and discarded by FlushData.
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
#End Region	

	''' <summary>
	''' Runs the insert procedure with one parameter per column, each tied to its row column by
	''' CreateParameters.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		' The procedure name is the SchemaStoredProcedure prefix joined to the fixed procedure
		' name and wrapped in square brackets. The other commands and loaders build their names
		' the same way.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_OrdenProduccionInyeccionInsert]" 
	
		CreateParameters(cmd)

		Dim p As SqlParameter
		' Consecutivo becomes an output parameter so the key value set by the procedure comes back
		' through the command. Because its SourceColumn is Consecutivo, a data adapter running
		' this command can write that value into the new row. Looking the parameter up by
		' ParameterName works only because CreateParameters has already added a parameter with
		' that name.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		p.Direction = ParameterDirection.Output
	
		Return cmd
	
	End Function
	
	''' <summary>
	''' Uses the same twelve column parameters as the insert, all left as input. The row's current
	''' Consecutivo is therefore sent in alongside the other column values.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand()
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_OrdenProduccionInyeccionUpdate]" 
		CreateParameters(cmd) 	
	
		Return cmd
	
	End Function	
	
    ''' <summary>
    ''' Sends only Consecutivo, tied to the Consecutivo column and its Current version. No other
    ''' column is passed to the delete procedure.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_OrdenProduccionInyeccionDelete]" 
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		Return cmd	
	
    End Function	
	
	''' <summary>
	''' Adds twelve parameters in column order. Each is a new SqlParameter from Parameters, tied to
	''' its column and to the Current row version, so the edited values are what gets sent. A new
	''' instance per call matters because an ADO.NET parameter can belong to only one command's
	''' collection at a time.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ejecuta)
		p.SourceColumn = ColumnNames.Ejecuta
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Aprobo)
		p.SourceColumn = ColumnNames.Aprobo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FechaEntregada)
		p.SourceColumn = ColumnNames.FechaEntregada
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FechaDespachada)
		p.SourceColumn = ColumnNames.FechaDespachada
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tipo)
		p.SourceColumn = ColumnNames.Tipo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CantidadProgramada)
		p.SourceColumn = ColumnNames.CantidadProgramada
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.LotePolicarbonato)
		p.SourceColumn = ColumnNames.LotePolicarbonato
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UnidadesFaltantes)
		p.SourceColumn = ColumnNames.UnidadesFaltantes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UnidadesDespachadas)
		p.SourceColumn = ColumnNames.UnidadesDespachadas
		p.SourceVersion = DataRowVersion.Current


	End Sub	


	''' <summary>
	''' Adds nothing to the base behavior. A derived class can still override it.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
	
	''' <summary>
	''' Drops the lazily built clause objects before the base flush, so the next Where or Aggregate
	''' read creates a new clause with empty caches. Without this, cached parameters from an earlier
	''' query could be handed out again.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
	
		''' <summary>
		''' Sends no parameters. The Boolean result is whatever LoadFromSql returns for the LoadAll
		''' procedure.
		''' </summary>
		Public Function LoadAll() As Boolean
	
			Dim parameters As ListDictionary = Nothing
	

			Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_OrdenProduccionInyeccionLoadAll]", parameters, CommandType.StoredProcedure)

		End Function

		Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean

			Dim parameters As ListDictionary = New ListDictionary()
			' The key is qualified with the class name because VB names are case-insensitive.
			' Unqualified, the local variable parameters would hide the nested Parameters class.
			parameters.Add(_OrdenProduccionInyeccion.Parameters.Consecutivo, Consecutivo)

			Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_OrdenProduccionInyeccionLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

		End Function

	#Region "Parameters"
	''' <summary>
	''' Creates a column's SqlParameter on every property read, with its name, SQL type and size,
	''' and never shares an instance. The Int, DateTime and Decimal parameters get size 0, and the
	''' five VarChar parameters get size 20.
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
	
		Public Shared ReadOnly Property Ejecuta As SqlParameter
			Get
				Return New SqlParameter("@Ejecuta", SqlDbType.VarChar, 20)
			End Get
		End Property
	
		Public Shared ReadOnly Property Aprobo As SqlParameter
			Get
				Return New SqlParameter("@Aprobo", SqlDbType.VarChar, 20)
			End Get
		End Property
	
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 20)
			End Get
		End Property
	
		Public Shared ReadOnly Property FechaEntregada As SqlParameter
			Get
				Return New SqlParameter("@FechaEntregada", SqlDbType.DateTime, 0)
			End Get
		End Property
	
		Public Shared ReadOnly Property FechaDespachada As SqlParameter
			Get
				Return New SqlParameter("@FechaDespachada", SqlDbType.DateTime, 0)
			End Get
		End Property
	
		Public Shared ReadOnly Property Tipo As SqlParameter
			Get
				Return New SqlParameter("@Tipo", SqlDbType.VarChar, 20)
			End Get
		End Property
	
		Public Shared ReadOnly Property CantidadProgramada As SqlParameter
			Get
				' The three quantity columns, CantidadProgramada, UnidadesFaltantes and
				' UnidadesDespachadas, are typed Decimal here and in the typed properties.
				Return New SqlParameter("@CantidadProgramada", SqlDbType.Decimal, 0)
			End Get
		End Property
	
		Public Shared ReadOnly Property LotePolicarbonato As SqlParameter
			Get
				Return New SqlParameter("@LotePolicarbonato", SqlDbType.VarChar, 20)
			End Get
		End Property
	
		Public Shared ReadOnly Property UnidadesFaltantes As SqlParameter
			Get
				Return New SqlParameter("@UnidadesFaltantes", SqlDbType.Decimal, 0)
			End Get
		End Property
	
		Public Shared ReadOnly Property UnidadesDespachadas As SqlParameter
			Get
				Return New SqlParameter("@UnidadesDespachadas", SqlDbType.Decimal, 0)
			End Get
		End Property
	

	End Class
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Database column names. They key the base Get and Set calls and serve as SourceColumn values.
	''' ToPropertyName maps them to PropertyNames.
	''' </summary>
	Public class ColumnNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Ejecuta As String = "Ejecuta"
		Public Const Aprobo As String = "Aprobo"
		Public Const Referencia As String = "Referencia"
		Public Const FechaEntregada As String = "FechaEntregada"
		Public Const FechaDespachada As String = "FechaDespachada"
		Public Const Tipo As String = "Tipo"
		Public Const CantidadProgramada As String = "CantidadProgramada"
		Public Const LotePolicarbonato As String = "LotePolicarbonato"
		Public Const UnidadesFaltantes As String = "UnidadesFaltantes"
		Public Const UnidadesDespachadas As String = "UnidadesDespachadas"

		''' <summary>
		''' Builds the lookup table on the first call and reuses it afterwards. Example:
		''' ToPropertyName("FechaEntregada") returns "FechaEntregada". A name not in the table,
		''' including one that differs only in case, finds no entry, so Nothing is returned.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
				
				ht = new Hashtable
				
				ht(Consecutivo) = _OrdenProduccionInyeccion.PropertyNames.Consecutivo
				ht(Fecha) = _OrdenProduccionInyeccion.PropertyNames.Fecha
				ht(Ejecuta) = _OrdenProduccionInyeccion.PropertyNames.Ejecuta
				ht(Aprobo) = _OrdenProduccionInyeccion.PropertyNames.Aprobo
				ht(Referencia) = _OrdenProduccionInyeccion.PropertyNames.Referencia
				ht(FechaEntregada) = _OrdenProduccionInyeccion.PropertyNames.FechaEntregada
				ht(FechaDespachada) = _OrdenProduccionInyeccion.PropertyNames.FechaDespachada
				ht(Tipo) = _OrdenProduccionInyeccion.PropertyNames.Tipo
				ht(CantidadProgramada) = _OrdenProduccionInyeccion.PropertyNames.CantidadProgramada
				ht(LotePolicarbonato) = _OrdenProduccionInyeccion.PropertyNames.LotePolicarbonato
				ht(UnidadesFaltantes) = _OrdenProduccionInyeccion.PropertyNames.UnidadesFaltantes
				ht(UnidadesDespachadas) = _OrdenProduccionInyeccion.PropertyNames.UnidadesDespachadas

			End If
			
			' Hashtable returns Nothing for a missing key, and CType of Nothing to String stays
			' Nothing, so an unknown name never throws here.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by all instances and filled on the first ToPropertyName call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names as exposed on the entity. Each one currently equals its column name, so
	''' conversion should go through ToColumnName rather than rely on that match.
	''' </summary>
	Public class PropertyNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Ejecuta As String = "Ejecuta"
		Public Const Aprobo As String = "Aprobo"
		Public Const Referencia As String = "Referencia"
		Public Const FechaEntregada As String = "FechaEntregada"
		Public Const FechaDespachada As String = "FechaDespachada"
		Public Const Tipo As String = "Tipo"
		Public Const CantidadProgramada As String = "CantidadProgramada"
		Public Const LotePolicarbonato As String = "LotePolicarbonato"
		Public Const UnidadesFaltantes As String = "UnidadesFaltantes"
		Public Const UnidadesDespachadas As String = "UnidadesDespachadas"

		''' <summary>
		''' The same lazily built table as ToPropertyName, in the opposite direction. An unknown or
		''' differently cased property name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
				
				ht = new Hashtable
				
				ht(Consecutivo) = _OrdenProduccionInyeccion.ColumnNames.Consecutivo
				ht(Fecha) = _OrdenProduccionInyeccion.ColumnNames.Fecha
				ht(Ejecuta) = _OrdenProduccionInyeccion.ColumnNames.Ejecuta
				ht(Aprobo) = _OrdenProduccionInyeccion.ColumnNames.Aprobo
				ht(Referencia) = _OrdenProduccionInyeccion.ColumnNames.Referencia
				ht(FechaEntregada) = _OrdenProduccionInyeccion.ColumnNames.FechaEntregada
				ht(FechaDespachada) = _OrdenProduccionInyeccion.ColumnNames.FechaDespachada
				ht(Tipo) = _OrdenProduccionInyeccion.ColumnNames.Tipo
				ht(CantidadProgramada) = _OrdenProduccionInyeccion.ColumnNames.CantidadProgramada
				ht(LotePolicarbonato) = _OrdenProduccionInyeccion.ColumnNames.LotePolicarbonato
				ht(UnidadesFaltantes) = _OrdenProduccionInyeccion.ColumnNames.UnidadesFaltantes
				ht(UnidadesDespachadas) = _OrdenProduccionInyeccion.ColumnNames.UnidadesDespachadas

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' A separate shared table from the one in ColumnNames, filled on the first ToColumnName
		''' call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
		
	End Class
	#End Region		
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties: each is the property name with an s_ prefix. No lookup
	''' method is provided here.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"
		Public Const Ejecuta As String = "s_Ejecuta"
		Public Const Aprobo As String = "s_Aprobo"
		Public Const Referencia As String = "s_Referencia"
		Public Const FechaEntregada As String = "s_FechaEntregada"
		Public Const FechaDespachada As String = "s_FechaDespachada"
		Public Const Tipo As String = "s_Tipo"
		Public Const CantidadProgramada As String = "s_CantidadProgramada"
		Public Const LotePolicarbonato As String = "s_LotePolicarbonato"
		Public Const UnidadesFaltantes As String = "s_UnidadesFaltantes"
		Public Const UnidadesDespachadas As String = "s_UnidadesDespachadas"

	End Class
	#End Region		
	
#Region "Properties" 
	''' <summary>
	''' The typed accessors read and write the current row's column through the base helpers, keyed
	''' by ColumnNames. They have no null path of their own; testing for or storing a database null
	''' goes through the s_ properties.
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
	''' The three date columns use GetDateTime and SetDateTime. Their string forms go through
	''' GetDateTimeAsString and SetDateTimeAsString.
	''' </summary>
	Public Overridable Property Fecha As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property

	Public Overridable Property Ejecuta As String
		Get
			Return MyBase.GetString(ColumnNames.Ejecuta)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Ejecuta, Value)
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

	Public Overridable Property Referencia As String
		Get
			Return MyBase.GetString(ColumnNames.Referencia)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Referencia, Value)
		End Set
	End Property

	Public Overridable Property FechaEntregada As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.FechaEntregada)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.FechaEntregada, Value)
		End Set
	End Property

	Public Overridable Property FechaDespachada As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.FechaDespachada)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.FechaDespachada, Value)
		End Set
	End Property

	Public Overridable Property Tipo As String
		Get
			Return MyBase.GetString(ColumnNames.Tipo)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Tipo, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal accessor. UnidadesFaltantes and UnidadesDespachadas use the same pair of base calls.
	''' </summary>
	Public Overridable Property CantidadProgramada As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CantidadProgramada)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CantidadProgramada, Value)
		End Set
	End Property

	Public Overridable Property LotePolicarbonato As String
		Get
			Return MyBase.GetString(ColumnNames.LotePolicarbonato)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.LotePolicarbonato, Value)
		End Set
	End Property

	Public Overridable Property UnidadesFaltantes As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.UnidadesFaltantes)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.UnidadesFaltantes, Value)
		End Set
	End Property

	Public Overridable Property UnidadesDespachadas As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.UnidadesDespachadas)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.UnidadesDespachadas, Value)
		End Set
	End Property


#End Region  
		
#Region "String Properties" 

	''' <summary>
	''' String form of Consecutivo. A null column reads as String.Empty, and assigning String.Empty
	''' stores a database null instead of a number.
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
			' VB string equality treats Nothing as equal to String.Empty, so assigning Nothing
			' also nulls the column. A string of spaces is not empty and goes to the conversion
			' call.
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Consecutivo)
			Else
				' Any other text is passed to SetIntegerAsString, and the Integer it returns is
				' stored through the typed property. Example: assigning "15" stores 15, and
				' assigning "" nulls the column.
				Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same null rule for Fecha: empty text means null, and any other text goes through
	''' SetDateTimeAsString and is stored as a DateTime.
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
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Fecha)
			Else
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' For string columns the empty case changes meaning: assigning "" to s_Ejecuta stores a
	''' database null, not an empty string, and a null reads back as "". Through this property an
	''' empty value therefore cannot be told apart from null.
	''' </summary>
	Public Overridable Property s_Ejecuta As String
		Get
			If Me.IsColumnNull(ColumnNames.Ejecuta) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Ejecuta)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Ejecuta)
			Else
				Me.Ejecuta = MyBase.SetStringAsString(ColumnNames.Ejecuta, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Aprobo follows the same rule: "" and Nothing both store a database null.
	''' </summary>
	Public Overridable Property s_Aprobo As String
		Get
			If Me.IsColumnNull(ColumnNames.Aprobo) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Aprobo)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Aprobo)
			Else
				Me.Aprobo = MyBase.SetStringAsString(ColumnNames.Aprobo, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Referencia follows the same empty-means-null rule as the other string columns.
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
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Referencia)
			Else
				Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' FechaEntregada string form: null reads as "", "" stores null, and other text is converted by
	''' SetDateTimeAsString.
	''' </summary>
	Public Overridable Property s_FechaEntregada As String
		Get
			If Me.IsColumnNull(ColumnNames.FechaEntregada) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.FechaEntregada)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.FechaEntregada)
			Else
				Me.FechaEntregada = MyBase.SetDateTimeAsString(ColumnNames.FechaEntregada, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' FechaDespachada has the same date conversion and null handling as FechaEntregada, on its own
	''' column.
	''' </summary>
	Public Overridable Property s_FechaDespachada As String
		Get
			If Me.IsColumnNull(ColumnNames.FechaDespachada) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.FechaDespachada)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.FechaDespachada)
			Else
				Me.FechaDespachada = MyBase.SetDateTimeAsString(ColumnNames.FechaDespachada, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Tipo follows the same empty-means-null rule.
	''' </summary>
	Public Overridable Property s_Tipo As String
		Get
			If Me.IsColumnNull(ColumnNames.Tipo) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Tipo)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.Tipo)
			Else
				Me.Tipo = MyBase.SetStringAsString(ColumnNames.Tipo, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Example: assigning "" to s_CantidadProgramada nulls the column. Any other text is converted
	''' by SetDecimalAsString and stored as a Decimal through CantidadProgramada.
	''' </summary>
	Public Overridable Property s_CantidadProgramada As String
		Get
			If Me.IsColumnNull(ColumnNames.CantidadProgramada) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CantidadProgramada)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.CantidadProgramada)
			Else
				Me.CantidadProgramada = MyBase.SetDecimalAsString(ColumnNames.CantidadProgramada, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' LotePolicarbonato follows the same empty-means-null rule as the other VarChar columns.
	''' </summary>
	Public Overridable Property s_LotePolicarbonato As String
		Get
			If Me.IsColumnNull(ColumnNames.LotePolicarbonato) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.LotePolicarbonato)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.LotePolicarbonato)
			Else
				Me.LotePolicarbonato = MyBase.SetStringAsString(ColumnNames.LotePolicarbonato, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' UnidadesFaltantes uses the Decimal conversion pair. A null column reads as "".
	''' </summary>
	Public Overridable Property s_UnidadesFaltantes As String
		Get
			If Me.IsColumnNull(ColumnNames.UnidadesFaltantes) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.UnidadesFaltantes)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.UnidadesFaltantes)
			Else
				Me.UnidadesFaltantes = MyBase.SetDecimalAsString(ColumnNames.UnidadesFaltantes, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' UnidadesDespachadas: "" stores a null, and other text goes through SetDecimalAsString before
	''' being stored.
	''' </summary>
	Public Overridable Property s_UnidadesDespachadas As String
		Get
			If Me.IsColumnNull(ColumnNames.UnidadesDespachadas) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.UnidadesDespachadas)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				Me.SetColumnNull(ColumnNames.UnidadesDespachadas)
			Else
				Me.UnidadesDespachadas = MyBase.SetDecimalAsString(ColumnNames.UnidadesDespachadas, Value)
			End If
		End Set
	End Property


#End Region  	

End Class
