' Maps one database table onto an entity derived from SqlClientEntity. Nine typed properties read
' and write the current row's columns through the base class, and string twins turn database nulls
' into empty strings and back. Rows are loaded through stored procedures by LoadAll or
' LoadByPrimaryKey, and are saved through insert, update and delete commands whose parameters are
' bound to the matching columns. The nested WhereClause and AggregateClause add filter and
' aggregate parameters to the entity's Query object, and FlushData drops both clauses so the next
' query starts with new ones. ColumnNames, PropertyNames and Parameters each list the same nine
' columns and have to stay in step.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so it is only used through a derived class, which can override the
''' Overridable loaders and properties below.
''' </summary>
Public MustInherit Class _DetallesPlanillaControlFotoCelda
    Inherits SqlClientEntity

	''' <summary>
	''' Sets the names the base entity uses for querying and mapping; both point at the same table
	''' name.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "DetallesPlanillaControlFotoCelda"
		Me.MappingName = "DetallesPlanillaControlFotoCelda"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions for the owning entity. Each condition is added straight into the
    ''' entity's Query, so this clause holds only references to what it has already added.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' Keeps the entity whose Query receives every WhereParameter this clause or its TearOff
        ''' creates.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "TearOff's"
        ''' <summary>
        ''' Gives uncached access to the filters. Each property read creates a new WhereParameter
        ''' and adds it to the Query, so reading TearOff.Id twice puts two separate conditions on
        ''' the Id column.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
		
			Public ReadOnly Property Id() As WhereParameter
				Get
					' Column name and a new SqlParameter carrying the SQL type are paired here.
					' Parameters.Id builds a new instance on every call, so no two conditions
					' share a parameter object.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
					' The new condition is added to the Query before it is returned, so the caller
					' only needs to set its value or operator afterwards.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Empresa() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Empresa, Parameters.Empresa)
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

			Public ReadOnly Property QuienRecibe() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.QuienRecibe, Parameters.QuienRecibe)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Estado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Estado, Parameters.Estado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NumeroCajas() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NumeroCajas, Parameters.NumeroCajas)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Firma() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Firma, Parameters.Firma)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
        End Class
#End Region	

		''' <summary>
		''' Cached access to the Id filter. The first read goes through TearOff and adds one
		''' condition, and later reads return that same object. Reading Where.Id three times
		''' therefore adds one condition, not three.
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

		Public ReadOnly Property Empresa() As WhereParameter 
			Get
				If _Empresa_W Is Nothing Then
					_Empresa_W = TearOff.Empresa
				End If
				Return _Empresa_W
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

		Public ReadOnly Property QuienRecibe() As WhereParameter 
			Get
				If _QuienRecibe_W Is Nothing Then
					_QuienRecibe_W = TearOff.QuienRecibe
				End If
				Return _QuienRecibe_W
			End Get
		End Property

		Public ReadOnly Property Estado() As WhereParameter 
			Get
				If _Estado_W Is Nothing Then
					_Estado_W = TearOff.Estado
				End If
				Return _Estado_W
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

		Public ReadOnly Property NumeroCajas() As WhereParameter 
			Get
				If _NumeroCajas_W Is Nothing Then
					_NumeroCajas_W = TearOff.NumeroCajas
				End If
				Return _NumeroCajas_W
			End Get
		End Property

		Public ReadOnly Property Firma() As WhereParameter 
			Get
				If _Firma_W Is Nothing Then
					_Firma_W = TearOff.Firma
				End If
				Return _Firma_W
			End Get
		End Property

		''' <summary>
		''' Cache for the properties above, one field per column. Nothing means that column has no
		''' condition yet through the cached path.
		''' </summary>
		Private _Id_W As WhereParameter = Nothing
		Private _Consecutivo_W As WhereParameter = Nothing
		Private _Empresa_W As WhereParameter = Nothing
		Private _NumeroOrden_W As WhereParameter = Nothing
		Private _QuienRecibe_W As WhereParameter = Nothing
		Private _Estado_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _NumeroCajas_W As WhereParameter = Nothing
		Private _Firma_W As WhereParameter = Nothing

			''' <summary>
			''' Both halves are needed. If only the cache were cleared, the old conditions would
			''' stay in the Query. If only the Query were flushed, Where.Id would return a stale
			''' object that is no longer in the Query, and values set on it would not reach the
			''' query.
			''' </summary>
			Public Sub WhereClauseReset()

			_Id_W = Nothing
				_Consecutivo_W = Nothing
				_Empresa_W = Nothing
				_NumeroOrden_W = Nothing
				_QuienRecibe_W = Nothing
				_Estado_W = Nothing
				_Fecha_W = Nothing
				_NumeroCajas_W = Nothing
				_Firma_W = Nothing
				' Flushing happens after the caches are cleared, so the next cached read creates
				' and adds a new parameter.
				Me._entity.Query.FlushWhereParameters()

			End Sub

		Private _entity As BusinessEntity	
		Private _tearOff As TearOffWhereParameter
		''' <summary>
		''' Created lazily and then reused. It keeps a reference back to this clause so its
		''' properties can reach the private _entity field, which nested classes are allowed to
		''' read.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property
	End Class
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Same structure as WhereClause, but it adds AggregateParameter objects through
    ''' AddAggregateParameter instead of filter conditions.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read creates and adds a new AggregateParameter, so one column can be aggregated
		''' more than once, for example with two different functions.
		''' </summary>
		Public class TearOffAggregateParameter

		    Public Sub New(ByVal clause As AggregateClause)
			    Me._clause = clause
		    End Sub
	

		Public ReadOnly Property Id() As AggregateParameter
			Get
				' Pairs the column name with a new typed SqlParameter. The local variable is named
				' where, but it holds an aggregate parameter.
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

		Public ReadOnly Property Empresa() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Empresa, Parameters.Empresa)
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

		Public ReadOnly Property QuienRecibe() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.QuienRecibe, Parameters.QuienRecibe)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Estado() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Estado, Parameters.Estado)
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

		Public ReadOnly Property NumeroCajas() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NumeroCajas, Parameters.NumeroCajas)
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
#End Region	

		''' <summary>
		''' Cached counterpart of TearOff.Id. Only the first read adds an aggregate on Id, and later
		''' reads return the same object.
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

		Public ReadOnly Property Empresa() As AggregateParameter 
			Get
				If _Empresa_W Is Nothing Then
					_Empresa_W = TearOff.Empresa
				End If
				Return _Empresa_W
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

		Public ReadOnly Property QuienRecibe() As AggregateParameter 
			Get
				If _QuienRecibe_W Is Nothing Then
					_QuienRecibe_W = TearOff.QuienRecibe
				End If
				Return _QuienRecibe_W
			End Get
		End Property

		Public ReadOnly Property Estado() As AggregateParameter 
			Get
				If _Estado_W Is Nothing Then
					_Estado_W = TearOff.Estado
				End If
				Return _Estado_W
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

		Public ReadOnly Property NumeroCajas() As AggregateParameter 
			Get
				If _NumeroCajas_W Is Nothing Then
					_NumeroCajas_W = TearOff.NumeroCajas
				End If
				Return _NumeroCajas_W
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
		''' One cache field per column. Nothing means no aggregate has been added through the cached
		''' properties for that column.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Empresa_W As AggregateParameter = Nothing
		Private _NumeroOrden_W As AggregateParameter = Nothing
		Private _QuienRecibe_W As AggregateParameter = Nothing
		Private _Estado_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _NumeroCajas_W As AggregateParameter = Nothing
		Private _Firma_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached aggregates and flushes them from the Query, so later reads create new
		''' parameters instead of returning objects that are no longer in the Query.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
			_Consecutivo_W = Nothing
			_Empresa_W = Nothing
			_NumeroOrden_W = Nothing
			_QuienRecibe_W = Nothing
			_Estado_W = Nothing
			_Fecha_W = Nothing
			_NumeroCajas_W = Nothing
			_Firma_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity	
		Private _tearOff As TearOffAggregateParameter
		''' <summary>
		''' Created lazily once per clause. It is the only place where AggregateParameter objects
		''' are created for this entity.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

 	End Class
#End Region	

	''' <summary>
	''' Only passes the call on to the base. It exists so derived classes have an override point
	''' here.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
	
	''' <summary>
	''' Both clauses are dropped before the base flush. The next read of Where or Aggregate then
	''' builds a new clause with empty caches, and no cached parameter from before the flush can be
	''' returned.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	''' <summary>
	''' Loads every row through the LoadAll stored procedure and returns the Boolean that
	''' LoadFromSql gives back.
	''' </summary>
	Public Function LoadAll() As Boolean
	
        ' Stays Nothing because the procedure takes no arguments.
        Dim parameters As ListDictionary = Nothing

		
		' The procedure name is the SchemaStoredProcedure prefix followed by the fixed name, all
		' wrapped in one pair of square brackets.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesPlanillaControlFotoCeldaLoadAll]", parameters)


	End Function

	''' <summary>
	''' Loads the row whose Id matches, through the LoadByPrimaryKey procedure. Overridable, so a
	''' derived class can change how lookup by key works.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The dictionary key is a new SqlParameter, so its name and SQL type travel with the
		' value; for Id = 42, the @Id Int parameter is paired with 42.
		parameters.Add(_DetallesPlanillaControlFotoCelda.Parameters.Id, Id)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesPlanillaControlFotoCeldaLoadByPrimaryKey]", parameters)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Protected factory for the SQL parameter of each column. Every property returns a new
	''' SqlParameter, because an ADO.NET parameter can belong to only one command's parameter
	''' collection at a time.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Size 0 leaves the length to the fixed-width SQL type. The same holds for
				' Consecutivo, Fecha and NumeroCajas.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Empresa As SqlParameter
			Get
				' Empresa is the only text parameter declared with length 20; the other text
				' columns use 4000.
				Return New SqlParameter("@Empresa", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property NumeroOrden As SqlParameter
			Get
				' VarChar of length 4000, as used by QuienRecibe, Estado and Firma as well.
				Return New SqlParameter("@NumeroOrden", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property QuienRecibe As SqlParameter
			Get
				Return New SqlParameter("@QuienRecibe", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property Estado As SqlParameter
			Get
				Return New SqlParameter("@Estado", SqlDbType.VarChar, 4000)
			End Get
		End Property

		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property NumeroCajas As SqlParameter
			Get
				Return New SqlParameter("@NumeroCajas", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Firma As SqlParameter
			Get
				Return New SqlParameter("@Firma", SqlDbType.VarChar, 4000)
			End Get
		End Property

	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names. The query parameters, the command SourceColumn bindings and the base
	''' getters and setters all use these constants.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Empresa As String = "Empresa"
		Public Const NumeroOrden As String = "NumeroOrden"
		Public Const QuienRecibe As String = "QuienRecibe"
		Public Const Estado As String = "Estado"
		Public Const Fecha As String = "Fecha"
		Public Const NumeroCajas As String = "NumeroCajas"
		Public Const Firma As String = "Firma"

		''' <summary>
		''' Maps a column name to its property name through a lookup table that all callers share. A
		''' name that is not in the table gives Nothing, because the Hashtable returns Nothing and
		''' CType turns it into a Nothing string.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled on the first call only. A new column must be added here as well
			' as to the constants, or its lookup returns Nothing.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				' Each column name and its property name are equal at present, so lookups return
				' their input; going through the table keeps callers correct if a name is changed
				' on one side.
				ht(Id) = _DetallesPlanillaControlFotoCelda.PropertyNames.Id
				ht(Consecutivo) = _DetallesPlanillaControlFotoCelda.PropertyNames.Consecutivo
				ht(Empresa) = _DetallesPlanillaControlFotoCelda.PropertyNames.Empresa
				ht(NumeroOrden) = _DetallesPlanillaControlFotoCelda.PropertyNames.NumeroOrden
				ht(QuienRecibe) = _DetallesPlanillaControlFotoCelda.PropertyNames.QuienRecibe
				ht(Estado) = _DetallesPlanillaControlFotoCelda.PropertyNames.Estado
				ht(Fecha) = _DetallesPlanillaControlFotoCelda.PropertyNames.Fecha
				ht(NumeroCajas) = _DetallesPlanillaControlFotoCelda.PropertyNames.NumeroCajas
				ht(Firma) = _DetallesPlanillaControlFotoCelda.PropertyNames.Firma

			End If
			
			' Hashtable keys here are compared by case, so "id" does not find the "Id" entry and
			' gives Nothing.
			return CType(ht(columnName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names with the reverse lookup. It is kept separate from ColumnNames so that either
	''' side can be renamed.
	''' </summary>
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Empresa As String = "Empresa"
		Public Const NumeroOrden As String = "NumeroOrden"
		Public Const QuienRecibe As String = "QuienRecibe"
		Public Const Estado As String = "Estado"
		Public Const Fecha As String = "Fecha"
		Public Const NumeroCajas As String = "NumeroCajas"
		Public Const Firma As String = "Firma"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName. It has its own lazily filled shared table and
		''' also gives Nothing for unknown names.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Id) = _DetallesPlanillaControlFotoCelda.ColumnNames.Id
				ht(Consecutivo) = _DetallesPlanillaControlFotoCelda.ColumnNames.Consecutivo
				ht(Empresa) = _DetallesPlanillaControlFotoCelda.ColumnNames.Empresa
				ht(NumeroOrden) = _DetallesPlanillaControlFotoCelda.ColumnNames.NumeroOrden
				ht(QuienRecibe) = _DetallesPlanillaControlFotoCelda.ColumnNames.QuienRecibe
				ht(Estado) = _DetallesPlanillaControlFotoCelda.ColumnNames.Estado
				ht(Fecha) = _DetallesPlanillaControlFotoCelda.ColumnNames.Fecha
				ht(NumeroCajas) = _DetallesPlanillaControlFotoCelda.ColumnNames.NumeroCajas
				ht(Firma) = _DetallesPlanillaControlFotoCelda.ColumnNames.Firma

			End If
			
			return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the string twin properties, each made of the s_ prefix and the typed property name.
	''' No lookup table is kept for these.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Empresa As String = "s_Empresa"
		Public Const NumeroOrden As String = "s_NumeroOrden"
		Public Const QuienRecibe As String = "s_QuienRecibe"
		Public Const Estado As String = "s_Estado"
		Public Const Fecha As String = "s_Fecha"
		Public Const NumeroCajas As String = "s_NumeroCajas"
		Public Const Firma As String = "s_Firma"

	End Class
	#End Region		

	Private _whereClause as WhereClause = Nothing
	''' <summary>
	''' Created on first read and then reused until FlushData sets it back to Nothing.
	''' </summary>
	Public ReadOnly Property Where() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If
	
			Return _whereClause
		End Get
	End Property

	Private _aggregateClause as AggregateClause = Nothing
	''' <summary>
	''' Created lazily in the same way as Where, and dropped by FlushData.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If
	
			Return _aggregateClause
		End Get
	End Property

	''' <summary>
	''' Builds the insert command. CreateParameters binds all nine columns as inputs, and Id is then
	''' switched to an output.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		
		Dim cmd As SqlCommand = New SqlCommand
		
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesPlanillaControlFotoCeldaInsert]"
		
		' Parameters have to exist before the next line looks one up by name.
		Me.CreateParameters(cmd)
		' Parameters.Id is called here only to read its name "@Id"; the instance it creates is not
		' added to the command.
		Dim p As SqlParameter = cmd.Parameters(_DetallesPlanillaControlFotoCelda.Parameters.Id.ParameterName)
		' With Id as an output, the value the procedure sets for @Id can be written back into the
		' row's Id column when a data adapter runs the command.
		p.Direction = ParameterDirection.Output

		
		Return cmd
	End Function
	
	''' <summary>
	''' Same parameter set as the insert command, but Id keeps its input direction, so the row's
	''' current Id is sent to the procedure.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		
		
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesPlanillaControlFotoCeldaUpdate]"
		
		' SqlClient binds stored-procedure parameters by name, so only the names and types here
		' have to match the procedure, not the order.
		Me.CreateParameters(cmd)


		
		Return cmd
		
	End Function	
	
	''' <summary>
	''' Sends only Id, taken from the row's Current version, to the delete procedure.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesPlanillaControlFotoCeldaDelete]"
		
		Dim p As SqlParameter
		' Because Add returns the parameter, its column binding can be set right away on the
		' returned object.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		Return cmd
		
	End Function	
	
	''' <summary>
	''' Adds one parameter per column, each reading that column's Current row version, so a command
	''' built from it sends the row's values as they stand now.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Each Parameters call creates a new SqlParameter, so the insert and update commands never
		' share parameter objects.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Empresa)
		p.SourceColumn = ColumnNames.Empresa
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NumeroOrden)
		p.SourceColumn = ColumnNames.NumeroOrden
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.QuienRecibe)
		p.SourceColumn = ColumnNames.QuienRecibe
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Estado)
		p.SourceColumn = ColumnNames.Estado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NumeroCajas)
		p.SourceColumn = ColumnNames.NumeroCajas
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Firma)
		p.SourceColumn = ColumnNames.Firma
		p.SourceVersion = DataRowVersion.Current


		
	End Sub
	
	
	''' <summary>
	''' Reads and writes the Id column of the current row through the base typed accessors. The
	''' other typed properties below follow the same pattern.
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

	Public Overridable Property Empresa As String
		Get
			Return MyBase.GetString(ColumnNames.Empresa)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Empresa, Value)
		End Set
	End Property

	Public Overridable Property NumeroOrden As String
		Get
			Return MyBase.GetString(ColumnNames.NumeroOrden)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.NumeroOrden, Value)
		End Set
	End Property

	Public Overridable Property QuienRecibe As String
		Get
			Return MyBase.GetString(ColumnNames.QuienRecibe)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.QuienRecibe, Value)
		End Set
	End Property

	Public Overridable Property Estado As String
		Get
			Return MyBase.GetString(ColumnNames.Estado)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Estado, Value)
		End Set
	End Property

	''' <summary>
	''' Returned as DateTime; whether the column is null has to be checked through s_Fecha or
	''' IsColumnNull.
	''' </summary>
	Public Overridable Property Fecha As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property

	Public Overridable Property NumeroCajas As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.NumeroCajas)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.NumeroCajas, Value)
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


	#Region "String Properties"

		''' <summary>
		''' The string form of Id: a null column reads as an empty string, and an empty string
		''' written here stores a null.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				' Checking for null first means the base conversion is only called on columns that
				' hold a value.
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal Value As String)
				' Only an exact empty string clears the column; " " or any other non-empty text
				' goes to the conversion path.
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' The base call converts the text, and its result is then assigned through the
					' Overridable Id setter, so an override in a derived class also runs for
					' string writes; s_Id = "7" ends with Id = 7.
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
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else
					Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Text columns follow the same null rule, so an empty Empresa cannot be stored through
		''' this property; it always becomes null.
		''' </summary>
		Public Overridable Property s_Empresa As String
			Get
				If Me.IsColumnNull(ColumnNames.Empresa) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Empresa)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Empresa)
				Else
					Me.Empresa = MyBase.SetStringAsString(ColumnNames.Empresa, Value)
				End If
			End Set
		End Property
		
		Public Overridable Property s_NumeroOrden As String
			Get
				If Me.IsColumnNull(ColumnNames.NumeroOrden) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NumeroOrden)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.NumeroOrden)
				Else
					Me.NumeroOrden = MyBase.SetStringAsString(ColumnNames.NumeroOrden, Value)
				End If
			End Set
		End Property
		
		Public Overridable Property s_QuienRecibe As String
			Get
				If Me.IsColumnNull(ColumnNames.QuienRecibe) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.QuienRecibe)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.QuienRecibe)
				Else
					Me.QuienRecibe = MyBase.SetStringAsString(ColumnNames.QuienRecibe, Value)
				End If
			End Set
		End Property
		
		Public Overridable Property s_Estado As String
			Get
				If Me.IsColumnNull(ColumnNames.Estado) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Estado)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Estado)
				Else
					Me.Estado = MyBase.SetStringAsString(ColumnNames.Estado, Value)
				End If
			End Set
		End Property
		
		''' <summary>
		''' The date and text conversion is done by the base GetDateTimeAsString and
		''' SetDateTimeAsString. Writing "" sets Fecha to null, and reading a null Fecha returns "".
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
		''' Decimal form: s_NumeroCajas = "" makes the column null, and reading it back gives ""
		''' rather than 0.
		''' </summary>
		Public Overridable Property s_NumeroCajas As String
			Get
				If Me.IsColumnNull(ColumnNames.NumeroCajas) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.NumeroCajas)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.NumeroCajas)
				Else
					Me.NumeroCajas = MyBase.SetDecimalAsString(ColumnNames.NumeroCajas, Value)
				End If
			End Set
		End Property
		
		''' <summary>
		''' Like s_Empresa, an empty Firma string is stored as null, so reading s_Firma returns ""
		''' again and the Firma property sees a null column.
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
				If String.Empty = Value Then
					Me.SetColumnNull(ColumnNames.Firma)
				Else
					Me.Firma = MyBase.SetStringAsString(ColumnNames.Firma, Value)
				End If
			End Set
		End Property


	#End Region  
	
End Class
