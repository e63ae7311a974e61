Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Generated base entity for the SocializacionControlRegistros table, keyed on Consecutivo. It
''' exposes each column as a typed property and as an s_ string property. It is MustInherit, so
''' callers create a concrete subclass.
''' </summary>
Public MustInherit Class _SocializacionControlRegistros
	Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName are both set to the table name.
	''' </summary>
	Public Sub New()
		' QuerySource and MappingName are set in the constructor, before any Where or Aggregate
		' access, so every query built through those clauses targets this table from the first
		' read.
		Me.QuerySource = "SocializacionControlRegistros"
		Me.MappingName = "SocializacionControlRegistros"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Filter state does not live in this object. Each condition is handed to the owning entity's
    ''' Query, so the class keeps only the entity, the lazily built TearOff helper and one cached
    ''' parameter per column. The nested TearOffWhereParameter reads _entity through _clause, which
    ''' Visual Basic allows because a nested class can reach its container's private fields.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is kept rather than its Query. Each property reads Query at the moment it
        ''' runs and adds its parameter to whatever query the entity holds then.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' The TearOff helper is created once per clause and reused. Each of its properties still
		''' registers a new parameter on every read.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				' A clause whose caller never reads a column property builds no helper. Once
				' built, _tearOff stays for the clause's lifetime, because WhereClauseReset clears
				' only the cache fields and the query list.
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' Each WhereParameter made here starts with Operand.Equal, so a caller who wants another
		''' comparison changes the operator on the returned object. The helper holds no state
		''' besides _clause, so one instance serves any number of reads.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' Every read of a TearOff property creates a new WhereParameter and registers it on
			''' the query, even if no value is then set. This lets one column be filtered more than
			''' once, for example a lower and an upper bound on Fecha.
			''' </summary>
			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					' The column name comes from ColumnNames and the SqlParameter from Parameters,
					' whose getter returns a new object. Two reads of this property therefore
					' produce two WhereParameters that share no SqlParameter instance.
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

			Public ReadOnly Property TipoSolicitud() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TipoSolicitud, Parameters.TipoSolicitud, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TipoArchivoDocumento() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TipoArchivoDocumento, Parameters.TipoArchivoDocumento, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Solicitante() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Solicitante, Parameters.Solicitante, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cargo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Cargo, Parameters.Cargo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CambiosRealizar() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CambiosRealizar, Parameters.CambiosRealizar, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RazonSolicitud() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RazonSolicitud, Parameters.RazonSolicitud, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property JustificacionRechazo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.JustificacionRechazo, Parameters.JustificacionRechazo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property AproboSolicitud() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.AproboSolicitud, Parameters.AproboSolicitud, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Elaboro() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Elaboro, Parameters.Elaboro, WhereParameter.Operand.Equal)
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
			''' This back-reference is set once in the constructor. Every property reaches the
			''' entity's Query through it.
			''' </summary>
			Private _clause as WhereClause
		End Class

		''' <summary>
		''' Cached, so repeated reads return the same WhereParameter. Through this path each column
		''' adds one condition until WhereClauseReset.
		''' </summary>
		Public ReadOnly Property Consecutivo() As WhereParameter 
			Get
				' The first read both creates and registers the parameter through TearOff, and
				' later reads return that same object. For example, assigning a value through
				' Where.Fecha and then changing its operator through Where.Fecha again edits one
				' condition rather than adding a second.
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property
		''' <summary>
		''' Nothing means the cached path has added no condition for this column since the clause
		''' was built or last reset. A TearOff read of the same column does not fill this field.
		''' </summary>
		Private _Consecutivo_W As WhereParameter = Nothing
		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property
		Private _Fecha_W As WhereParameter = Nothing
		Public ReadOnly Property TipoSolicitud() As WhereParameter 
			Get
				If _TipoSolicitud_W Is Nothing Then
					_TipoSolicitud_W = TearOff.TipoSolicitud
				End If
				Return _TipoSolicitud_W
			End Get
		End Property
		Private _TipoSolicitud_W As WhereParameter = Nothing
		Public ReadOnly Property TipoArchivoDocumento() As WhereParameter 
			Get
				If _TipoArchivoDocumento_W Is Nothing Then
					_TipoArchivoDocumento_W = TearOff.TipoArchivoDocumento
				End If
				Return _TipoArchivoDocumento_W
			End Get
		End Property
		Private _TipoArchivoDocumento_W As WhereParameter = Nothing
		Public ReadOnly Property Solicitante() As WhereParameter 
			Get
				If _Solicitante_W Is Nothing Then
					_Solicitante_W = TearOff.Solicitante
				End If
				Return _Solicitante_W
			End Get
		End Property
		Private _Solicitante_W As WhereParameter = Nothing
		Public ReadOnly Property Cargo() As WhereParameter 
			Get
				If _Cargo_W Is Nothing Then
					_Cargo_W = TearOff.Cargo
				End If
				Return _Cargo_W
			End Get
		End Property
		Private _Cargo_W As WhereParameter = Nothing
		Public ReadOnly Property CambiosRealizar() As WhereParameter 
			Get
				If _CambiosRealizar_W Is Nothing Then
					_CambiosRealizar_W = TearOff.CambiosRealizar
				End If
				Return _CambiosRealizar_W
			End Get
		End Property
		Private _CambiosRealizar_W As WhereParameter = Nothing
		Public ReadOnly Property RazonSolicitud() As WhereParameter 
			Get
				If _RazonSolicitud_W Is Nothing Then
					_RazonSolicitud_W = TearOff.RazonSolicitud
				End If
				Return _RazonSolicitud_W
			End Get
		End Property
		Private _RazonSolicitud_W As WhereParameter = Nothing
		Public ReadOnly Property JustificacionRechazo() As WhereParameter 
			Get
				If _JustificacionRechazo_W Is Nothing Then
					_JustificacionRechazo_W = TearOff.JustificacionRechazo
				End If
				Return _JustificacionRechazo_W
			End Get
		End Property
		Private _JustificacionRechazo_W As WhereParameter = Nothing
		Public ReadOnly Property AproboSolicitud() As WhereParameter 
			Get
				If _AproboSolicitud_W Is Nothing Then
					_AproboSolicitud_W = TearOff.AproboSolicitud
				End If
				Return _AproboSolicitud_W
			End Get
		End Property
		Private _AproboSolicitud_W As WhereParameter = Nothing
		Public ReadOnly Property Elaboro() As WhereParameter 
			Get
				If _Elaboro_W Is Nothing Then
					_Elaboro_W = TearOff.Elaboro
				End If
				Return _Elaboro_W
			End Get
		End Property
		Private _Elaboro_W As WhereParameter = Nothing
		Public ReadOnly Property Reviso() As WhereParameter 
			Get
				If _Reviso_W Is Nothing Then
					_Reviso_W = TearOff.Reviso
				End If
				Return _Reviso_W
			End Get
		End Property
		Private _Reviso_W As WhereParameter = Nothing
		Public ReadOnly Property Aprobo() As WhereParameter 
			Get
				If _Aprobo_W Is Nothing Then
					_Aprobo_W = TearOff.Aprobo
				End If
				Return _Aprobo_W
			End Get
		End Property
		Private _Aprobo_W As WhereParameter = Nothing

		''' <summary>
		''' The cached parameters and the query's list are cleared together. Clearing only the cache
		''' would leave old filters in the query. Clearing only the query would leave cached
		''' properties returning parameters the query no longer holds.
		''' </summary>
		Public Sub WhereClauseReset()

		' A column added to the class needs its own line in this list. Otherwise its cached
		' property would outlive the reset while the other columns start fresh.
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_TipoSolicitud_W = Nothing
		_TipoArchivoDocumento_W = Nothing
		_Solicitante_W = Nothing
		_Cargo_W = Nothing
		_CambiosRealizar_W = Nothing
		_RazonSolicitud_W = Nothing
		_JustificacionRechazo_W = Nothing
		_AproboSolicitud_W = Nothing
		_Elaboro_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
			' Both access paths add to the same query list, so this flush also removes conditions
			' created through TearOff. Those conditions have no cache field of their own to clear.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The owning entity is fixed at construction. Every registration and the flush go through
		''' its Query.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class

		''' <summary>
		''' The clause is built on first use and kept until FlushData discards it.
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
		''' Holds one WhereClause per entity instance. The cached parameters inside it belong to
		''' this entity's Query.
		''' </summary>
		Private _whereClause As WhereClause = Nothing		
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Same two access paths as WhereClause. Reading a property here adds an AggregateParameter to
    ''' the query.
    ''' </summary>
    Public Class AggregateClause

        ''' <summary>
        ''' As in WhereClause, the entity itself is kept, and its Query is read again on each
        ''' property access.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Built on the first TearOff read. AggregateClauseReset does not clear it, only the cache
		''' fields and the query's aggregate list.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' Unlike the where helper, no operand is passed. Each AggregateParameter is built from the
		''' column name and a new SqlParameter only.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Consecutivo() As AggregateParameter
				Get
					' Reading any of these properties registers a new aggregate on the query.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
					' Reading TearOff.Fecha twice registers two separate aggregates over the same
					' column, each with its own SqlParameter instance.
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

			Public ReadOnly Property TipoSolicitud() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TipoSolicitud, Parameters.TipoSolicitud)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TipoArchivoDocumento() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TipoArchivoDocumento, Parameters.TipoArchivoDocumento)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Solicitante() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Solicitante, Parameters.Solicitante)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Cargo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cargo, Parameters.Cargo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CambiosRealizar() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CambiosRealizar, Parameters.CambiosRealizar)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RazonSolicitud() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RazonSolicitud, Parameters.RazonSolicitud)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property JustificacionRechazo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.JustificacionRechazo, Parameters.JustificacionRechazo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property AproboSolicitud() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.AproboSolicitud, Parameters.AproboSolicitud)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Elaboro() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Elaboro, Parameters.Elaboro)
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


			''' <summary>
			''' Back-reference to the owning AggregateClause. Its _entity field supplies the Query
			''' for every registration.
			''' </summary>
			Private _clause as AggregateClause
		End Class

		''' <summary>
		''' Cached, so repeated reads return the same AggregateParameter until AggregateClauseReset.
		''' </summary>
		Public ReadOnly Property Consecutivo() As AggregateParameter 
			Get
				' Reading Aggregate.Consecutivo three times registers one aggregate, because later
				' reads return this field. Reading TearOff.Consecutivo three times registers
				' three.
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property
		''' <summary>
		''' Nothing until the first read, and Nothing again after AggregateClauseReset.
		''' </summary>
		Private _Consecutivo_W As AggregateParameter = Nothing
		Public ReadOnly Property Fecha() As AggregateParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property
		Private _Fecha_W As AggregateParameter = Nothing
		Public ReadOnly Property TipoSolicitud() As AggregateParameter 
			Get
				If _TipoSolicitud_W Is Nothing Then
					_TipoSolicitud_W = TearOff.TipoSolicitud
				End If
				Return _TipoSolicitud_W
			End Get
		End Property
		Private _TipoSolicitud_W As AggregateParameter = Nothing
		Public ReadOnly Property TipoArchivoDocumento() As AggregateParameter 
			Get
				If _TipoArchivoDocumento_W Is Nothing Then
					_TipoArchivoDocumento_W = TearOff.TipoArchivoDocumento
				End If
				Return _TipoArchivoDocumento_W
			End Get
		End Property
		Private _TipoArchivoDocumento_W As AggregateParameter = Nothing
		Public ReadOnly Property Solicitante() As AggregateParameter 
			Get
				If _Solicitante_W Is Nothing Then
					_Solicitante_W = TearOff.Solicitante
				End If
				Return _Solicitante_W
			End Get
		End Property
		Private _Solicitante_W As AggregateParameter = Nothing
		Public ReadOnly Property Cargo() As AggregateParameter 
			Get
				If _Cargo_W Is Nothing Then
					_Cargo_W = TearOff.Cargo
				End If
				Return _Cargo_W
			End Get
		End Property
		Private _Cargo_W As AggregateParameter = Nothing
		Public ReadOnly Property CambiosRealizar() As AggregateParameter 
			Get
				If _CambiosRealizar_W Is Nothing Then
					_CambiosRealizar_W = TearOff.CambiosRealizar
				End If
				Return _CambiosRealizar_W
			End Get
		End Property
		Private _CambiosRealizar_W As AggregateParameter = Nothing
		Public ReadOnly Property RazonSolicitud() As AggregateParameter 
			Get
				If _RazonSolicitud_W Is Nothing Then
					_RazonSolicitud_W = TearOff.RazonSolicitud
				End If
				Return _RazonSolicitud_W
			End Get
		End Property
		Private _RazonSolicitud_W As AggregateParameter = Nothing
		Public ReadOnly Property JustificacionRechazo() As AggregateParameter 
			Get
				If _JustificacionRechazo_W Is Nothing Then
					_JustificacionRechazo_W = TearOff.JustificacionRechazo
				End If
				Return _JustificacionRechazo_W
			End Get
		End Property
		Private _JustificacionRechazo_W As AggregateParameter = Nothing
		Public ReadOnly Property AproboSolicitud() As AggregateParameter 
			Get
				If _AproboSolicitud_W Is Nothing Then
					_AproboSolicitud_W = TearOff.AproboSolicitud
				End If
				Return _AproboSolicitud_W
			End Get
		End Property
		Private _AproboSolicitud_W As AggregateParameter = Nothing
		Public ReadOnly Property Elaboro() As AggregateParameter 
			Get
				If _Elaboro_W Is Nothing Then
					_Elaboro_W = TearOff.Elaboro
				End If
				Return _Elaboro_W
			End Get
		End Property
		Private _Elaboro_W As AggregateParameter = Nothing
		Public ReadOnly Property Reviso() As AggregateParameter 
			Get
				If _Reviso_W Is Nothing Then
					_Reviso_W = TearOff.Reviso
				End If
				Return _Reviso_W
			End Get
		End Property
		Private _Reviso_W As AggregateParameter = Nothing
		Public ReadOnly Property Aprobo() As AggregateParameter 
			Get
				If _Aprobo_W Is Nothing Then
					_Aprobo_W = TearOff.Aprobo
				End If
				Return _Aprobo_W
			End Get
		End Property
		Private _Aprobo_W As AggregateParameter = Nothing

		''' <summary>
		''' Cache and query list are cleared together, for the same reason as in WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		' A column added to the class needs its line here as well, next to its cache field, or its
		' cached aggregate would survive the reset.
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_TipoSolicitud_W = Nothing
		_TipoArchivoDocumento_W = Nothing
		_Solicitante_W = Nothing
		_Cargo_W = Nothing
		_CambiosRealizar_W = Nothing
		_RazonSolicitud_W = Nothing
		_JustificacionRechazo_W = Nothing
		_AproboSolicitud_W = Nothing
		_Elaboro_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
			' This flush also drops aggregates added through TearOff, since both paths share the
			' query's aggregate list.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class

		''' <summary>
		''' Built lazily like Where and discarded by FlushData. Filters and aggregates live in
		''' separate clause objects, but both register on the same entity Query.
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
	''' Adds nothing to the base behaviour. It is kept as the point where a subclass can set
	''' defaults for a new row.
	''' </summary>
	Public Overrides Sub AddNew()
		' Subclass code that sets defaults belongs after this call, once the base has added the
		' row the values are written to.
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Both clause objects are dropped before the base flush. The next access to Where or Aggregate
	''' then builds new ones with empty caches.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' The procedure name is the SchemaStoredProcedure prefix joined straight to the procedure
	''' name, all inside one pair of brackets. The same prefix is used by the key lookup and by the
	''' insert, update and delete commands.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parameterList As ListDictionary = Nothing
		
	
		' Passing Nothing as the parameter list runs the load-all procedure with no arguments. The
		' Boolean comes straight from LoadFromSql.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_SocializacionControlRegistrosLoadAll]", parameterList, CommandType.StoredProcedure)
	
	End Function

	''' <summary>
	''' Overridable, so a subclass can change how a single row is located.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Int32) As Boolean

		' A new dictionary is built on each call, so an earlier lookup leaves no entries behind.
		Dim parameterList As ListDictionary = New ListDictionary()
		' The dictionary key is the SqlParameter describing @Consecutivo and the value is the key
		' to look up.
		parameterList.Add(_SocializacionControlRegistros.Parameters.Consecutivo, Consecutivo)

		' The procedure is called with the single @Consecutivo argument. The Boolean from
		' LoadFromSql is returned unchanged, as in LoadAll.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_SocializacionControlRegistrosLoadByPrimaryKey]", parameterList, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Protected, so only this class, its subclasses and its nested types can build these
	''' parameters. The nested Where and Aggregate helpers call these getters directly.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Each getter builds a new SqlParameter on every call. In ADO.NET a parameter can belong
		''' to only one command's collection, so insert, update, delete and the where and aggregate
		''' clauses each need their own instance. Returning one cached object here would make the
		''' second Add throw.
		''' </summary>
		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				' Size 0 is ignored for fixed-length types such as Int and DateTime.
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		''' <summary>
		''' TipoSolicitud, TipoArchivoDocumento and AproboSolicitud are Int like the key. They match
		''' the Int32 properties that read and write those columns.
		''' </summary>
		Public Shared ReadOnly Property TipoSolicitud As SqlParameter
			Get
				Return New SqlParameter("@TipoSolicitud", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property TipoArchivoDocumento As SqlParameter
			Get
				Return New SqlParameter("@TipoArchivoDocumento", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Solicitante As SqlParameter
			Get
				' Size 4000 caps the VarChar value. Longer strings are cut to this length when
				' sent.
				Return New SqlParameter("@Solicitante", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property Cargo As SqlParameter
			Get
				' Cargo carries the same VarChar size of 4000 as Solicitante.
				Return New SqlParameter("@Cargo", SqlDbType.VarChar, 4000)
			End Get
		End Property
		
		Public Shared ReadOnly Property CambiosRealizar As SqlParameter
			Get
				' 2147483647 is Int32.MaxValue, the largest size a parameter accepts. It is used
				' for the three Text columns.
				Return New SqlParameter("@CambiosRealizar", SqlDbType.Text, 2147483647)
			End Get
		End Property
		
		Public Shared ReadOnly Property RazonSolicitud As SqlParameter
			Get
				' RazonSolicitud is a Text parameter with the maximum size, like CambiosRealizar.
				Return New SqlParameter("@RazonSolicitud", SqlDbType.Text, 2147483647)
			End Get
		End Property
		
		Public Shared ReadOnly Property JustificacionRechazo As SqlParameter
			Get
				Return New SqlParameter("@JustificacionRechazo", SqlDbType.Text, 2147483647)
			End Get
		End Property
		
		Public Shared ReadOnly Property AproboSolicitud As SqlParameter
			Get
				Return New SqlParameter("@AproboSolicitud", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Elaboro As SqlParameter
			Get
				' Elaboro, Reviso and Aprobo carry at most 20 characters, so longer values are cut
				' when sent.
				Return New SqlParameter("@Elaboro", SqlDbType.VarChar, 20)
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

	#Region "ColumnNames"
	''' <summary>
	''' These are public constants, so callers can name columns without string literals. As Const
	''' values they are copied into the compiled code of any caller, so that code must be rebuilt if
	''' a value here changes.
	''' </summary>
	Public class ColumnNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const TipoSolicitud As String = "TipoSolicitud"
		Public Const TipoArchivoDocumento As String = "TipoArchivoDocumento"
		Public Const Solicitante As String = "Solicitante"
		Public Const Cargo As String = "Cargo"
		Public Const CambiosRealizar As String = "CambiosRealizar"
		Public Const RazonSolicitud As String = "RazonSolicitud"
		Public Const JustificacionRechazo As String = "JustificacionRechazo"
		Public Const AproboSolicitud As String = "AproboSolicitud"
		Public Const Elaboro As String = "Elaboro"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"

		''' <summary>
		''' The map is built on the first call and shared by all instances. A name not in the table
		''' returns Nothing. Column and property names are the same here, but callers should convert
		''' through this map rather than rely on that.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then

				ht = New Hashtable
				
				' Keys are column names and values are property names. In this class every pair is
				' the same text.
				ht(Consecutivo) = _SocializacionControlRegistros.PropertyNames.Consecutivo
				ht(Fecha) = _SocializacionControlRegistros.PropertyNames.Fecha
				ht(TipoSolicitud) = _SocializacionControlRegistros.PropertyNames.TipoSolicitud
				ht(TipoArchivoDocumento) = _SocializacionControlRegistros.PropertyNames.TipoArchivoDocumento
				ht(Solicitante) = _SocializacionControlRegistros.PropertyNames.Solicitante
				ht(Cargo) = _SocializacionControlRegistros.PropertyNames.Cargo
				ht(CambiosRealizar) = _SocializacionControlRegistros.PropertyNames.CambiosRealizar
				ht(RazonSolicitud) = _SocializacionControlRegistros.PropertyNames.RazonSolicitud
				ht(JustificacionRechazo) = _SocializacionControlRegistros.PropertyNames.JustificacionRechazo
				ht(AproboSolicitud) = _SocializacionControlRegistros.PropertyNames.AproboSolicitud
				ht(Elaboro) = _SocializacionControlRegistros.PropertyNames.Elaboro
				ht(Reviso) = _SocializacionControlRegistros.PropertyNames.Reviso
				ht(Aprobo) = _SocializacionControlRegistros.PropertyNames.Aprobo

			End If
			
			' Hashtable keys compare case-sensitively by default. So ToPropertyName("fecha") finds
			' no entry and returns Nothing, while ToPropertyName("Fecha") returns "Fecha". CType
			' turns the missing entry into a Nothing String rather than throwing.
			Return CType(ht(columnName), String)

		End Function
		
		''' <summary>
		''' Being Shared, one map serves every instance and stays filled for the life of the
		''' application domain.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names for code that reaches the typed properties by name. ToColumnName maps them
	''' back to column names.
	''' </summary>
	Public class PropertyNames
		
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const TipoSolicitud As String = "TipoSolicitud"
		Public Const TipoArchivoDocumento As String = "TipoArchivoDocumento"
		Public Const Solicitante As String = "Solicitante"
		Public Const Cargo As String = "Cargo"
		Public Const CambiosRealizar As String = "CambiosRealizar"
		Public Const RazonSolicitud As String = "RazonSolicitud"
		Public Const JustificacionRechazo As String = "JustificacionRechazo"
		Public Const AproboSolicitud As String = "AproboSolicitud"
		Public Const Elaboro As String = "Elaboro"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"

		''' <summary>
		''' This is the reverse of ColumnNames.ToPropertyName. It is also built lazily, and unknown
		''' names give Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				' This map runs the other way: property names are the keys and column names the
				' values, again identical text for each pair.
				ht(Consecutivo) = _SocializacionControlRegistros.ColumnNames.Consecutivo
				ht(Fecha) = _SocializacionControlRegistros.ColumnNames.Fecha
				ht(TipoSolicitud) = _SocializacionControlRegistros.ColumnNames.TipoSolicitud
				ht(TipoArchivoDocumento) = _SocializacionControlRegistros.ColumnNames.TipoArchivoDocumento
				ht(Solicitante) = _SocializacionControlRegistros.ColumnNames.Solicitante
				ht(Cargo) = _SocializacionControlRegistros.ColumnNames.Cargo
				ht(CambiosRealizar) = _SocializacionControlRegistros.ColumnNames.CambiosRealizar
				ht(RazonSolicitud) = _SocializacionControlRegistros.ColumnNames.RazonSolicitud
				ht(JustificacionRechazo) = _SocializacionControlRegistros.ColumnNames.JustificacionRechazo
				ht(AproboSolicitud) = _SocializacionControlRegistros.ColumnNames.AproboSolicitud
				ht(Elaboro) = _SocializacionControlRegistros.ColumnNames.Elaboro
				ht(Reviso) = _SocializacionControlRegistros.ColumnNames.Reviso
				ht(Aprobo) = _SocializacionControlRegistros.ColumnNames.Aprobo

			End If
			
			' The lookup is case-sensitive, as in ToPropertyName. ToColumnName("Cargo") gives
			' "Cargo", but ToColumnName("s_Cargo") gives Nothing, because string property names
			' are not keys in this map.
			Return CType(ht(propertyName), String)

		End Function
		
		''' <summary>
		''' This shared map is separate from the one in ColumnNames and is built on its own first
		''' call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class	
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, for code that refers to a column's string form by name.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"
		Public Const TipoSolicitud As String = "s_TipoSolicitud"
		Public Const TipoArchivoDocumento As String = "s_TipoArchivoDocumento"
		Public Const Solicitante As String = "s_Solicitante"
		Public Const Cargo As String = "s_Cargo"
		Public Const CambiosRealizar As String = "s_CambiosRealizar"
		Public Const RazonSolicitud As String = "s_RazonSolicitud"
		Public Const JustificacionRechazo As String = "s_JustificacionRechazo"
		Public Const AproboSolicitud As String = "s_AproboSolicitud"
		Public Const Elaboro As String = "s_Elaboro"
		Public Const Reviso As String = "s_Reviso"
		Public Const Aprobo As String = "s_Aprobo"

	End Class	
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Reads and writes the Consecutivo column of the current row through the base helpers. The
		''' insert command later returns the new key into this same column through its Output
		''' parameter.
		''' </summary>
		Public Overridable Property Consecutivo As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set(Value As Int32)
				MyBase.SetInteger(ColumnNames.Consecutivo, Value)
			End Set
		End Property

		''' <summary>
		''' Fecha uses the DateTime helpers and pairs with the DateTime SqlParameter. Its string
		''' form s_Fecha converts through the base class's DateTime-as-string helpers.
		''' </summary>
		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		''' <summary>
		''' This column is integer-backed like Consecutivo, and CreateParameters sends it as an Int
		''' parameter.
		''' </summary>
		Public Overridable Property TipoSolicitud As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.TipoSolicitud)
			End Get
			Set(Value As Int32)
				MyBase.SetInteger(ColumnNames.TipoSolicitud, Value)
			End Set
		End Property

		Public Overridable Property TipoArchivoDocumento As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.TipoArchivoDocumento)
			End Get
			Set(Value As Int32)
				MyBase.SetInteger(ColumnNames.TipoArchivoDocumento, Value)
			End Set
		End Property

		''' <summary>
		''' The setter does no length check. The size limit for this column is set only on the
		''' Solicitante SqlParameter.
		''' </summary>
		Public Overridable Property Solicitante As String
			Get
				Return MyBase.GetString(ColumnNames.Solicitante)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Solicitante, Value)
			End Set
		End Property

		Public Overridable Property Cargo As String
			Get
				Return MyBase.GetString(ColumnNames.Cargo)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Cargo, Value)
			End Set
		End Property

		Public Overridable Property CambiosRealizar As String
			Get
				Return MyBase.GetString(ColumnNames.CambiosRealizar)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.CambiosRealizar, Value)
			End Set
		End Property

		Public Overridable Property RazonSolicitud As String
			Get
				Return MyBase.GetString(ColumnNames.RazonSolicitud)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.RazonSolicitud, Value)
			End Set
		End Property

		Public Overridable Property JustificacionRechazo As String
			Get
				Return MyBase.GetString(ColumnNames.JustificacionRechazo)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.JustificacionRechazo, Value)
			End Set
		End Property

		''' <summary>
		''' AproboSolicitud is an Int column, unlike the VarChar Aprobo column further down. They
		''' are separate columns with separate properties.
		''' </summary>
		Public Overridable Property AproboSolicitud As Int32
			Get
				Return MyBase.GetInteger(ColumnNames.AproboSolicitud)
			End Get
			Set(Value As Int32)
				MyBase.SetInteger(ColumnNames.AproboSolicitud, Value)
			End Set
		End Property

		''' <summary>
		''' Elaboro, Reviso and Aprobo are read and written as plain strings. Their 20-character
		''' size appears only on the matching SqlParameters.
		''' </summary>
		Public Overridable Property Elaboro As String
			Get
				Return MyBase.GetString(ColumnNames.Elaboro)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Elaboro, Value)
			End Set
		End Property

		Public Overridable Property Reviso As String
			Get
				Return MyBase.GetString(ColumnNames.Reviso)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Reviso, Value)
			End Set
		End Property

		Public Overridable Property Aprobo As String
			Get
				Return MyBase.GetString(ColumnNames.Aprobo)
			End Get
			Set(Value As String)
				MyBase.SetString(ColumnNames.Aprobo, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		Public Overridable Property s_Consecutivo As String
			Get
				' A DBNull column reads as String.Empty rather than a number, so callers must
				' check for empty before parsing.
				If Me.IsColumnNull(ColumnNames.Consecutivo) Then
					Return String.Empty
				Else
					' This call is reached only when the column is not null, so GetIntegerAsString
					' never receives DBNull here.
					Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
				End If
			End Get
			Set(Value As String)
				' In Visual Basic, Nothing compares equal to String.Empty. So both an empty string
				' and Nothing set the column to DBNull.
				If value = String.Empty Then
					' Clearing to DBNull calls SetColumnNull directly and skips the typed setter.
					' An override of Consecutivo therefore does not see this clear, only non-empty
					' assignments.
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else
					' The converted value is assigned again through the typed Consecutivo
					' property, so any override of that property also sees values set through the
					' string form.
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
			Set(Value As String)
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					' Example: s_Fecha = "" stores DBNull, and s_Fecha = Nothing does the same.
					' Any other text is converted by SetDateTimeAsString, and its result is
					' written through the typed Fecha property.
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TipoSolicitud As String
			Get
				If Me.IsColumnNull(ColumnNames.TipoSolicitud) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.TipoSolicitud)
				End If
			End Get
			Set(Value As String)
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.TipoSolicitud)
				Else
					Me.TipoSolicitud = MyBase.SetIntegerAsString(ColumnNames.TipoSolicitud, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TipoArchivoDocumento As String
			Get
				If Me.IsColumnNull(ColumnNames.TipoArchivoDocumento) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.TipoArchivoDocumento)
				End If
			End Get
			Set(Value As String)
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.TipoArchivoDocumento)
				Else
					Me.TipoArchivoDocumento = MyBase.SetIntegerAsString(ColumnNames.TipoArchivoDocumento, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Solicitante As String
			Get
				' A null column and a stored empty string both read as String.Empty. Writing
				' String.Empty back stores DBNull, not an empty string.
				If Me.IsColumnNull(ColumnNames.Solicitante) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Solicitante)
				End If
			End Get
			Set(Value As String)
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Solicitante)
				Else
					Me.Solicitante = MyBase.SetStringAsString(ColumnNames.Solicitante, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Cargo As String
			Get
				If Me.IsColumnNull(ColumnNames.Cargo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Cargo)
				End If
			End Get
			Set(Value As String)
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Cargo)
				Else
					Me.Cargo = MyBase.SetStringAsString(ColumnNames.Cargo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CambiosRealizar As String
			Get
				If Me.IsColumnNull(ColumnNames.CambiosRealizar) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CambiosRealizar)
				End If
			End Get
			Set(Value As String)
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.CambiosRealizar)
				Else
					Me.CambiosRealizar = MyBase.SetStringAsString(ColumnNames.CambiosRealizar, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_RazonSolicitud As String
			Get
				If Me.IsColumnNull(ColumnNames.RazonSolicitud) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.RazonSolicitud)
				End If
			End Get
			Set(Value As String)
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.RazonSolicitud)
				Else
					Me.RazonSolicitud = MyBase.SetStringAsString(ColumnNames.RazonSolicitud, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_JustificacionRechazo As String
			Get
				If Me.IsColumnNull(ColumnNames.JustificacionRechazo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.JustificacionRechazo)
				End If
			End Get
			Set(Value As String)
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.JustificacionRechazo)
				Else
					Me.JustificacionRechazo = MyBase.SetStringAsString(ColumnNames.JustificacionRechazo, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_AproboSolicitud As String
			Get
				If Me.IsColumnNull(ColumnNames.AproboSolicitud) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.AproboSolicitud)
				End If
			End Get
			Set(Value As String)
				' Only empty text maps to null. For example, s_AproboSolicitud = "0" stores 0
				' rather than DBNull, and reading it back gives the base helper's text for 0, not
				' String.Empty.
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.AproboSolicitud)
				Else
					Me.AproboSolicitud = MyBase.SetIntegerAsString(ColumnNames.AproboSolicitud, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Elaboro As String
			Get
				If Me.IsColumnNull(ColumnNames.Elaboro) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Elaboro)
				End If
			End Get
			Set(Value As String)
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Elaboro)
				Else
					Me.Elaboro = MyBase.SetStringAsString(ColumnNames.Elaboro, Value)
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
			Set(Value As String)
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
			Set(Value As String)
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Aprobo)
				Else
					Me.Aprobo = MyBase.SetStringAsString(ColumnNames.Aprobo, Value)
				End If
			End Set
		End Property


	#End Region  	

    ''' <summary>
    ''' Insert command: all columns go in, and the key comes back out.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand

		' A new command is built on each call, so its parameters are new objects from the
		' Parameters getters.
		Dim cmd As SqlCommand = New SqlCommand
		' CommandType.StoredProcedure makes the bracketed CommandText a procedure name, not SQL
		' text.
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_SocializacionControlRegistrosInsert]"
	
		Me.CreateParameters(cmd)

		Dim p As SqlParameter
		' This runs after CreateParameters has added @Consecutivo, so the parameter can be found
		' by name here. Switching it to Output makes the insert procedure supply the key rather
		' than receive one. The SourceColumn set in CreateParameters ties the returned value to
		' the Consecutivo column.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		p.Direction = ParameterDirection.Output
	
		' The command is returned with twelve input parameters and one Output parameter,
		' @Consecutivo.
		Return cmd
	
	End Function
	
	''' <summary>
	''' The update procedure receives all thirteen columns as inputs, the key included. Unlike
	''' insert, no parameter is switched to Output, so the update does not write a key back into the
	''' row.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_SocializacionControlRegistrosUpdate]"
		
		Me.CreateParameters(cmd)
	
		Return cmd
	
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_SocializacionControlRegistrosDelete]"
	
		Dim p As SqlParameter
		' The delete procedure gets only the key, so the row is identified by Consecutivo alone.
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		' Bound to the Consecutivo column in the current row version, the same binding
		' CreateParameters gives the key.
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Every column is bound with DataRowVersion.Current, so the procedures get the row's present
	''' values and never its original ones. The order of the Adds is the order of cmd.Parameters.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Consecutivo is added first. GetInsertCommand later finds it by name, so its position in
		' the list does not matter there.
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		' SourceColumn links a parameter to a DataRow column when the command runs against changed
		' rows. A name that does not match a column leaves the parameter without a value from the
		' row.
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TipoSolicitud)
		p.SourceColumn = ColumnNames.TipoSolicitud
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TipoArchivoDocumento)
		p.SourceColumn = ColumnNames.TipoArchivoDocumento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Solicitante)
		p.SourceColumn = ColumnNames.Solicitante
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cargo)
		p.SourceColumn = ColumnNames.Cargo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CambiosRealizar)
		p.SourceColumn = ColumnNames.CambiosRealizar
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RazonSolicitud)
		p.SourceColumn = ColumnNames.RazonSolicitud
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.JustificacionRechazo)
		p.SourceColumn = ColumnNames.JustificacionRechazo
		p.SourceVersion = DataRowVersion.Current

		' AproboSolicitud is bound as an Int here, while Aprobo further down is bound as
		' VarChar(20).
		p = cmd.Parameters.Add(Parameters.AproboSolicitud)
		p.SourceColumn = ColumnNames.AproboSolicitud
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Elaboro)
		p.SourceColumn = ColumnNames.Elaboro
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Reviso)
		p.SourceColumn = ColumnNames.Reviso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Aprobo)
		p.SourceColumn = ColumnNames.Aprobo
		p.SourceVersion = DataRowVersion.Current


	End Sub
	
End Class
