' Wraps the DetallesControlProcesoInyeccion table as a SqlClientEntity whose twenty columns are
' read and written through typed properties and through string twins prefixed s_. Rows are loaded
' by LoadAll or LoadByPrimaryKey, which call stored procedures. Saves rely on the insert, update
' and delete commands built at the bottom, each bound to row columns through SourceColumn. Dynamic
' queries are built through the Where and Aggregate clause objects, which are created lazily,
' cache one parameter per column and register each new parameter with the entity's Query.
' FlushData drops both clauses, and the nested ColumnNames, PropertyNames and Parameters classes
' supply the names and SqlParameter shapes that everything else keys on.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' MustInherit, so callers work through a derived class. Every typed and s_ property below is
''' Overridable, so a subclass can intercept reads and writes. The s_ setters assign through the
''' typed properties, so such overrides also run for string input.
''' </summary>
Public MustInherit Class _DetallesControlProcesoInyeccion
    Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName name the same table. They are set here, before any load or query
	''' can run, so the base class has a source to read from and a mapping name for its rows.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "DetallesControlProcesoInyeccion"
		Me.MappingName = "DetallesControlProcesoInyeccion"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality conditions for dynamic queries. Each column appears twice. On
    ''' TearOffWhereParameter, every read makes and registers a fresh parameter. On this class, the
    ''' first parameter made for a column is cached, so repeated reads refer to one condition.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' Lets a caller put more than one condition on the same column. Each read of a property
        ''' here creates a new WhereParameter and registers it with the entity's Query, so reading
        ''' TearOff.M1 twice registers two separate M1 conditions. The cached properties of
        ''' WhereClause cannot do this.
        ''' </summary>
        Public Class TearOffWhereParameter

            ''' <summary>
            ''' Keeps the owning clause because the properties reach the entity only through
            ''' _clause._entity; there is no other path from here to the Query.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub

            Public ReadOnly Property Id() As WhereParameter
                Get
                    ' The parameter pairs the column name with a fresh @Id SqlParameter and starts
                    ' with the Equal operand. The same object is both registered and returned, so
                    ' any value or operand the caller sets on it afterwards is what the Query
                    ' holds.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
                    ' Registration happens inside the getter, so merely reading this property adds
                    ' a condition, even if the returned object is then ignored.
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Consecutivo() As WhereParameter
                Get
                    ' Consecutivo is an Int column; its parameter shape comes from
                    ' Parameters.Consecutivo, not from anything in this getter.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    ' Fecha is compared as SqlDbType.DateTime, the type taken from
                    ' Parameters.Fecha, so the value set on this parameter has to be one that
                    ' converts to a date.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Hora() As WhereParameter
                Get
                    ' Hora is also a DateTime parameter, so a condition on Hora compares full
                    ' date-time values, exactly as one on Fecha does.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Hora, Parameters.Hora, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property M1() As WhereParameter
                Get
                    ' M1 through M5, MD1 through MD5, T1 through T5 and Firma all use VarChar
                    ' parameters of size 20. The shape of every condition on those columns
                    ' therefore comes from the matching Parameters property.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.M1, Parameters.M1, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property M2() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.M2, Parameters.M2, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property M3() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.M3, Parameters.M3, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property M4() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.M4, Parameters.M4, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property M5() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.M5, Parameters.M5, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property MD1() As WhereParameter
                Get
                    ' Same pattern as M1: a new parameter per read, registered before it is
                    ' returned, with column and parameter taken from the shared name and parameter
                    ' classes.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.MD1, Parameters.MD1, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property MD2() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.MD2, Parameters.MD2, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property MD3() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.MD3, Parameters.MD3, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property MD4() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.MD4, Parameters.MD4, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property MD5() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.MD5, Parameters.MD5, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property T1() As WhereParameter
                Get
                    ' T1 follows the same rule; two reads give two registered conditions on T1.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.T1, Parameters.T1, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property T2() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.T2, Parameters.T2, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property T3() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.T3, Parameters.T3, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property T4() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.T4, Parameters.T4, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property T5() As WhereParameter
                Get
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.T5, Parameters.T5, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property

            Public ReadOnly Property Firma() As WhereParameter
                Get
                    ' Like the other properties in this class, Firma registers a new parameter on
                    ' each read, and nothing here checks whether the Query already holds a
                    ' condition on the column.
                    Dim whereParam As WhereParameter = New WhereParameter(ColumnNames.Firma, Parameters.Firma, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(whereParam)
                    Return whereParam
                End Get
            End Property


            ''' <summary>
            ''' Set only by the constructor. The properties above dereference it without a check, so
            ''' a tear-off must be created with a clause, as the TearOff property does.
            ''' </summary>
            Private _clause as WhereClause
        End Class

        ''' <summary>
        ''' One tear-off per clause is created on first use and kept for the clause's lifetime.
        ''' WhereClauseReset does not clear it, since it holds no per-column state.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        ''' <summary>
        ''' Caches the first parameter made for the column. The first read of Where.Id calls
        ''' TearOff.Id, which registers one condition. Later reads return that same object without
        ''' registering again, so setting a value in one statement and an operand in another both
        ''' shape a single Id condition.
        ''' </summary>
        Public ReadOnly Property Id() As WhereParameter 
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        ''' <summary>
        ''' Same caching as Id. The cached parameter lives until WhereClauseReset clears it or
        ''' FlushData discards the whole clause.
        ''' </summary>
        Public ReadOnly Property Consecutivo() As WhereParameter 
            Get
                If _Consecutivo_W Is Nothing Then
                    _Consecutivo_W = TearOff.Consecutivo
                End If
                Return _Consecutivo_W
            End Get
        End Property

        ''' <summary>
        ''' A second condition on Fecha, for example a range with two bounds, cannot come from this
        ''' property because it returns the cached one; it has to come from TearOff.Fecha.
        ''' </summary>
        Public ReadOnly Property Fecha() As WhereParameter 
            Get
                If _Fecha_W Is Nothing Then
                    _Fecha_W = TearOff.Fecha
                End If
                Return _Fecha_W
            End Get
        End Property

        Public ReadOnly Property Hora() As WhereParameter 
            Get
                If _Hora_W Is Nothing Then
                    _Hora_W = TearOff.Hora
                End If
                Return _Hora_W
            End Get
        End Property

        ''' <summary>
        ''' For M1, as for every column here, the cache field is checked against Nothing, so the
        ''' property returns the cached parameter from the second read on.
        ''' </summary>
        Public ReadOnly Property M1() As WhereParameter 
            Get
                If _M1_W Is Nothing Then
                    _M1_W = TearOff.M1
                End If
                Return _M1_W
            End Get
        End Property

        Public ReadOnly Property M2() As WhereParameter 
            Get
                If _M2_W Is Nothing Then
                    _M2_W = TearOff.M2
                End If
                Return _M2_W
            End Get
        End Property

        Public ReadOnly Property M3() As WhereParameter 
            Get
                If _M3_W Is Nothing Then
                    _M3_W = TearOff.M3
                End If
                Return _M3_W
            End Get
        End Property

        Public ReadOnly Property M4() As WhereParameter 
            Get
                If _M4_W Is Nothing Then
                    _M4_W = TearOff.M4
                End If
                Return _M4_W
            End Get
        End Property

        Public ReadOnly Property M5() As WhereParameter 
            Get
                If _M5_W Is Nothing Then
                    _M5_W = TearOff.M5
                End If
                Return _M5_W
            End Get
        End Property

        Public ReadOnly Property MD1() As WhereParameter 
            Get
                If _MD1_W Is Nothing Then
                    _MD1_W = TearOff.MD1
                End If
                Return _MD1_W
            End Get
        End Property

        Public ReadOnly Property MD2() As WhereParameter 
            Get
                If _MD2_W Is Nothing Then
                    _MD2_W = TearOff.MD2
                End If
                Return _MD2_W
            End Get
        End Property

        Public ReadOnly Property MD3() As WhereParameter 
            Get
                If _MD3_W Is Nothing Then
                    _MD3_W = TearOff.MD3
                End If
                Return _MD3_W
            End Get
        End Property

        Public ReadOnly Property MD4() As WhereParameter 
            Get
                If _MD4_W Is Nothing Then
                    _MD4_W = TearOff.MD4
                End If
                Return _MD4_W
            End Get
        End Property

        Public ReadOnly Property MD5() As WhereParameter 
            Get
                If _MD5_W Is Nothing Then
                    _MD5_W = TearOff.MD5
                End If
                Return _MD5_W
            End Get
        End Property

        Public ReadOnly Property T1() As WhereParameter 
            Get
                If _T1_W Is Nothing Then
                    _T1_W = TearOff.T1
                End If
                Return _T1_W
            End Get
        End Property

        Public ReadOnly Property T2() As WhereParameter 
            Get
                If _T2_W Is Nothing Then
                    _T2_W = TearOff.T2
                End If
                Return _T2_W
            End Get
        End Property

        Public ReadOnly Property T3() As WhereParameter 
            Get
                If _T3_W Is Nothing Then
                    _T3_W = TearOff.T3
                End If
                Return _T3_W
            End Get
        End Property

        Public ReadOnly Property T4() As WhereParameter 
            Get
                If _T4_W Is Nothing Then
                    _T4_W = TearOff.T4
                End If
                Return _T4_W
            End Get
        End Property

        Public ReadOnly Property T5() As WhereParameter 
            Get
                If _T5_W Is Nothing Then
                    _T5_W = TearOff.T5
                End If
                Return _T5_W
            End Get
        End Property

        ''' <summary>
        ''' Firma is the last of the twenty cached properties; each one reads its own cache field
        ''' and calls the tear-off property of the same name.
        ''' </summary>
        Public ReadOnly Property Firma() As WhereParameter 
            Get
                If _Firma_W Is Nothing Then
                    _Firma_W = TearOff.Firma
                End If
                Return _Firma_W
            End Get
        End Property

	''' <summary>
	''' Per-column caches for the properties above. Nothing means no condition has been made for
	''' that column since the clause was created or last reset.
	''' </summary>
	Private _Id_W As WhereParameter = Nothing
	Private _Consecutivo_W As WhereParameter = Nothing
	Private _Fecha_W As WhereParameter = Nothing
	Private _Hora_W As WhereParameter = Nothing
	Private _M1_W As WhereParameter = Nothing
	Private _M2_W As WhereParameter = Nothing
	Private _M3_W As WhereParameter = Nothing
	Private _M4_W As WhereParameter = Nothing
	Private _M5_W As WhereParameter = Nothing
	Private _MD1_W As WhereParameter = Nothing
	Private _MD2_W As WhereParameter = Nothing
	Private _MD3_W As WhereParameter = Nothing
	Private _MD4_W As WhereParameter = Nothing
	Private _MD5_W As WhereParameter = Nothing
	Private _T1_W As WhereParameter = Nothing
	Private _T2_W As WhereParameter = Nothing
	Private _T3_W As WhereParameter = Nothing
	Private _T4_W As WhereParameter = Nothing
	Private _T5_W As WhereParameter = Nothing
	Private _Firma_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached parameter, then asks the Query to flush its where parameters, so the
		''' caches and the Query agree. Afterwards, reading Where.Fecha creates and registers a new
		''' parameter instead of returning one made before the reset. Clearing only the caches would
		''' leave old conditions in the Query. Flushing only the Query would leave the properties
		''' returning parameters made before the flush.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Hora_W = Nothing
		_M1_W = Nothing
		_M2_W = Nothing
		_M3_W = Nothing
		_M4_W = Nothing
		_M5_W = Nothing
		_MD1_W = Nothing
		_MD2_W = Nothing
		_MD3_W = Nothing
		_MD4_W = Nothing
		_MD5_W = Nothing
		_T1_W = Nothing
		_T2_W = Nothing
		_T3_W = Nothing
		_T4_W = Nothing
		_T5_W = Nothing
		_Firma_W = Nothing
			' Goes through _entity, so only the Query of the entity this clause was built for is
			' affected.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity passed here is the one whose Query receives every parameter; the Where
		''' property passes Me.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created lazily by the TearOff property; stays Nothing until a column property or TearOff
		''' is first read.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
		''' <summary>
		''' Set once by the constructor and used by the tear-off through _clause._entity, so all
		''' registrations land in this entity's Query.
		''' </summary>
		Private _entity as BusinessEntity
    End Class	

    ''' <summary>
    ''' One WhereClause per entity, created on first access. FlushData sets the backing field to
    ''' Nothing, so the next read builds a new clause with empty caches.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
    
            Return _whereClause
        End Get
    End Property
    
    Private _whereClause as WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates. It has the same split between tear-off and cache and the
    ''' same twenty columns, with AggregateParameter objects registered through
    ''' AddAggregateParameter.
    ''' </summary>
    Public Class AggregateClause

		#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read of a property here builds and registers a new aggregate parameter, so this is
		''' the way to request two aggregates over the same column.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		
		Public ReadOnly Property Id() As AggregateParameter
			Get
				' Unlike a where parameter, an aggregate parameter is built from only the column
				' name and a SqlParameter, with no operand. The caller configures the returned
				' object afterwards.
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
				' Registering in the getter means every read adds another aggregate. Reading
				' TearOff.T1 twice yields two T1 aggregates in the Query.
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property Consecutivo() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property Fecha() As AggregateParameter
			Get
				' Fecha's aggregate carries a DateTime SqlParameter; the column names and
				' parameter shapes are the same ones the where clause uses.
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property Hora() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Hora, Parameters.Hora)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property M1() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.M1, Parameters.M1)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property M2() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.M2, Parameters.M2)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property M3() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.M3, Parameters.M3)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property M4() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.M4, Parameters.M4)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property M5() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.M5, Parameters.M5)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property MD1() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.MD1, Parameters.MD1)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property MD2() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.MD2, Parameters.MD2)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property MD3() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.MD3, Parameters.MD3)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property MD4() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.MD4, Parameters.MD4)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property MD5() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.MD5, Parameters.MD5)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property T1() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.T1, Parameters.T1)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property T2() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.T2, Parameters.T2)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property T3() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.T3, Parameters.T3)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property T4() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.T4, Parameters.T4)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property T5() As AggregateParameter
			Get
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.T5, Parameters.T5)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property

		Public ReadOnly Property Firma() As AggregateParameter
			Get
				' Firma's aggregate carries a VarChar(20) parameter, like the fifteen other text
				' columns.
				Dim aggParam As AggregateParameter = New AggregateParameter(ColumnNames.Firma, Parameters.Firma)
				Me._clause._entity.Query.AddAggregateParameter(aggParam)
				Return aggParam
			End Get
		End Property


			''' <summary>
			''' Set once by the constructor and dereferenced by every property above to reach the
			''' entity.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Created once per AggregateClause on first use and not cleared by AggregateClauseReset.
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
		''' The first read creates and registers an Id aggregate through TearOff. Later reads return
		''' the cached object, so configuring Aggregate.Id across several statements shapes one
		''' aggregate.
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

		''' <summary>
		''' Same caching for Fecha. A second aggregate over Fecha needs TearOff.Fecha, since this
		''' property keeps returning the first one.
		''' </summary>
		Public ReadOnly Property Fecha() As AggregateParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Hora() As AggregateParameter 
			Get
				If _Hora_W Is Nothing Then
					_Hora_W = TearOff.Hora
				End If
				Return _Hora_W
			End Get
		End Property

		Public ReadOnly Property M1() As AggregateParameter 
			Get
				If _M1_W Is Nothing Then
					_M1_W = TearOff.M1
				End If
				Return _M1_W
			End Get
		End Property

		Public ReadOnly Property M2() As AggregateParameter 
			Get
				If _M2_W Is Nothing Then
					_M2_W = TearOff.M2
				End If
				Return _M2_W
			End Get
		End Property

		Public ReadOnly Property M3() As AggregateParameter 
			Get
				If _M3_W Is Nothing Then
					_M3_W = TearOff.M3
				End If
				Return _M3_W
			End Get
		End Property

		Public ReadOnly Property M4() As AggregateParameter 
			Get
				If _M4_W Is Nothing Then
					_M4_W = TearOff.M4
				End If
				Return _M4_W
			End Get
		End Property

		Public ReadOnly Property M5() As AggregateParameter 
			Get
				If _M5_W Is Nothing Then
					_M5_W = TearOff.M5
				End If
				Return _M5_W
			End Get
		End Property

		Public ReadOnly Property MD1() As AggregateParameter 
			Get
				If _MD1_W Is Nothing Then
					_MD1_W = TearOff.MD1
				End If
				Return _MD1_W
			End Get
		End Property

		Public ReadOnly Property MD2() As AggregateParameter 
			Get
				If _MD2_W Is Nothing Then
					_MD2_W = TearOff.MD2
				End If
				Return _MD2_W
			End Get
		End Property

		Public ReadOnly Property MD3() As AggregateParameter 
			Get
				If _MD3_W Is Nothing Then
					_MD3_W = TearOff.MD3
				End If
				Return _MD3_W
			End Get
		End Property

		Public ReadOnly Property MD4() As AggregateParameter 
			Get
				If _MD4_W Is Nothing Then
					_MD4_W = TearOff.MD4
				End If
				Return _MD4_W
			End Get
		End Property

		Public ReadOnly Property MD5() As AggregateParameter 
			Get
				If _MD5_W Is Nothing Then
					_MD5_W = TearOff.MD5
				End If
				Return _MD5_W
			End Get
		End Property

		Public ReadOnly Property T1() As AggregateParameter 
			Get
				If _T1_W Is Nothing Then
					_T1_W = TearOff.T1
				End If
				Return _T1_W
			End Get
		End Property

		Public ReadOnly Property T2() As AggregateParameter 
			Get
				If _T2_W Is Nothing Then
					_T2_W = TearOff.T2
				End If
				Return _T2_W
			End Get
		End Property

		Public ReadOnly Property T3() As AggregateParameter 
			Get
				If _T3_W Is Nothing Then
					_T3_W = TearOff.T3
				End If
				Return _T3_W
			End Get
		End Property

		Public ReadOnly Property T4() As AggregateParameter 
			Get
				If _T4_W Is Nothing Then
					_T4_W = TearOff.T4
				End If
				Return _T4_W
			End Get
		End Property

		Public ReadOnly Property T5() As AggregateParameter 
			Get
				If _T5_W Is Nothing Then
					_T5_W = TearOff.T5
				End If
				Return _T5_W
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
		''' Caches with Nothing meaning no aggregate has been made for that column yet. The names
		''' end in _W like the where caches, but they hold AggregateParameter values and belong to
		''' this class only.
		''' </summary>
		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Hora_W As AggregateParameter = Nothing
		Private _M1_W As AggregateParameter = Nothing
		Private _M2_W As AggregateParameter = Nothing
		Private _M3_W As AggregateParameter = Nothing
		Private _M4_W As AggregateParameter = Nothing
		Private _M5_W As AggregateParameter = Nothing
		Private _MD1_W As AggregateParameter = Nothing
		Private _MD2_W As AggregateParameter = Nothing
		Private _MD3_W As AggregateParameter = Nothing
		Private _MD4_W As AggregateParameter = Nothing
		Private _MD5_W As AggregateParameter = Nothing
		Private _T1_W As AggregateParameter = Nothing
		Private _T2_W As AggregateParameter = Nothing
		Private _T3_W As AggregateParameter = Nothing
		Private _T4_W As AggregateParameter = Nothing
		Private _T5_W As AggregateParameter = Nothing
		Private _Firma_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears all twenty caches, then asks the Query to flush its aggregate parameters, keeping
		''' cache and Query in step the way WhereClauseReset does. It does nothing to the where
		''' conditions.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Hora_W = Nothing
		_M1_W = Nothing
		_M2_W = Nothing
		_M3_W = Nothing
		_M4_W = Nothing
		_M5_W = Nothing
		_MD1_W = Nothing
		_MD2_W = Nothing
		_MD3_W = Nothing
		_MD4_W = Nothing
		_MD5_W = Nothing
		_T1_W = Nothing
		_T2_W = Nothing
		_T3_W = Nothing
		_T4_W = Nothing
		_T5_W = Nothing
		_Firma_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Receives the owning entity from the Aggregate property; every aggregate made through
		''' this clause is registered with that entity's Query.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		Private _tearOff As TearOffAggregateParameter
		Private _entity As BusinessEntity
    End Class	

		''' <summary>
		''' Created lazily, one per entity, like Where; FlushData sets the field back to Nothing.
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
	''' Only forwards to the base. It remains an override point where code placed after
	''' MyBase.AddNew runs once the base call returns.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub
		
	''' <summary>
	''' Clears the clause fields before the base flush, so afterwards Where and Aggregate build
	''' fresh clauses and no parameter cached before the flush can be returned again.
	''' WhereClauseReset and AggregateClauseReset are not called here.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
		
	Public Function LoadAll() As Boolean
	
		' Passing Nothing as the parameter list runs the LoadAll procedure without arguments.
		Dim paramList As ListDictionary = Nothing
	

		' The procedure name is "[" + SchemaStoredProcedure +
		' "proc_DetallesControlProcesoInyeccionLoadAll]", so whatever SchemaStoredProcedure holds
		' becomes a prefix inside the brackets. The Boolean result comes straight from
		' LoadFromSql.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesControlProcesoInyeccionLoadAll]", paramList, CommandType.StoredProcedure)
	
	End Function


	''' <summary>
	''' Overridable, so a subclass can change how a single row is located. The Id argument is the
	''' only input the procedure receives.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Id As System.Int32) As Boolean

		Dim paramList As ListDictionary = New ListDictionary()
		' The key is a new @Id SqlParameter of type Int, and the value is the Id argument.
		' Parameters.Id builds a new object on each read, so this key is never shared with a
		' command.
		paramList.Add(_DetallesControlProcesoInyeccion.Parameters.Id, Id)

		' Uses the same bracketed prefix scheme as LoadAll, with the LoadByPrimaryKey procedure.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesControlProcesoInyeccionLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Every property returns a new SqlParameter per read. This matters because an ADO.NET
	''' SqlParameter can belong to only one parameter collection at a time, and the insert, update
	''' and delete commands each add their own. The class is Protected, so only this class and its
	''' subclasses use it.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Size is 0 for the Int and DateTime parameters, because fixed-size types take
				' their size from the type.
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
		
		Public Shared ReadOnly Property Hora As SqlParameter
			Get
				Return New SqlParameter("@Hora", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property M1 As SqlParameter
			Get
				' VarChar with size 20. For variable-length types, ADO.NET treats Size as the most
				' data sent to the server, so at most 20 characters of M1 travel with a command.
				Return New SqlParameter("@M1", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property M2 As SqlParameter
			Get
				Return New SqlParameter("@M2", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property M3 As SqlParameter
			Get
				Return New SqlParameter("@M3", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property M4 As SqlParameter
			Get
				Return New SqlParameter("@M4", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property M5 As SqlParameter
			Get
				Return New SqlParameter("@M5", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property MD1 As SqlParameter
			Get
				Return New SqlParameter("@MD1", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property MD2 As SqlParameter
			Get
				Return New SqlParameter("@MD2", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property MD3 As SqlParameter
			Get
				Return New SqlParameter("@MD3", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property MD4 As SqlParameter
			Get
				Return New SqlParameter("@MD4", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property MD5 As SqlParameter
			Get
				Return New SqlParameter("@MD5", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property T1 As SqlParameter
			Get
				Return New SqlParameter("@T1", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property T2 As SqlParameter
			Get
				Return New SqlParameter("@T2", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property T3 As SqlParameter
			Get
				Return New SqlParameter("@T3", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property T4 As SqlParameter
			Get
				Return New SqlParameter("@T4", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property T5 As SqlParameter
			Get
				Return New SqlParameter("@T5", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Firma As SqlParameter
			Get
				' Firma has the same VarChar(20) shape as the other fifteen text columns; changing
				' a column's width means changing the size in its property here.
				Return New SqlParameter("@Firma", SqlDbType.VarChar, 20)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Column-name constants used as keys by every typed property, every where and aggregate
	''' parameter and every SourceColumn binding. Renaming a column here changes all of those at
	''' once.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Hora As String = "Hora"
		Public Const M1 As String = "M1"
		Public Const M2 As String = "M2"
		Public Const M3 As String = "M3"
		Public Const M4 As String = "M4"
		Public Const M5 As String = "M5"
		Public Const MD1 As String = "MD1"
		Public Const MD2 As String = "MD2"
		Public Const MD3 As String = "MD3"
		Public Const MD4 As String = "MD4"
		Public Const MD5 As String = "MD5"
		Public Const T1 As String = "T1"
		Public Const T2 As String = "T2"
		Public Const T3 As String = "T3"
		Public Const T4 As String = "T4"
		Public Const T5 As String = "T5"
		Public Const Firma As String = "Firma"

		''' <summary>
		''' Translates a column name to its property name through a shared Hashtable filled on the
		''' first call. Every pair here is the identical string; for example, "MD3" maps to "MD3". A
		''' name not in the table gives Nothing, and because Hashtable keys compare case-sensitively
		''' by default, "md3" also gives Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is built once and then shared by all instances through the Shared field;
			' later calls go straight to the lookup.
			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Id) = _DetallesControlProcesoInyeccion.PropertyNames.Id
				ht(Consecutivo) = _DetallesControlProcesoInyeccion.PropertyNames.Consecutivo
				ht(Fecha) = _DetallesControlProcesoInyeccion.PropertyNames.Fecha
				ht(Hora) = _DetallesControlProcesoInyeccion.PropertyNames.Hora
				ht(M1) = _DetallesControlProcesoInyeccion.PropertyNames.M1
				ht(M2) = _DetallesControlProcesoInyeccion.PropertyNames.M2
				ht(M3) = _DetallesControlProcesoInyeccion.PropertyNames.M3
				ht(M4) = _DetallesControlProcesoInyeccion.PropertyNames.M4
				ht(M5) = _DetallesControlProcesoInyeccion.PropertyNames.M5
				ht(MD1) = _DetallesControlProcesoInyeccion.PropertyNames.MD1
				ht(MD2) = _DetallesControlProcesoInyeccion.PropertyNames.MD2
				ht(MD3) = _DetallesControlProcesoInyeccion.PropertyNames.MD3
				ht(MD4) = _DetallesControlProcesoInyeccion.PropertyNames.MD4
				ht(MD5) = _DetallesControlProcesoInyeccion.PropertyNames.MD5
				ht(T1) = _DetallesControlProcesoInyeccion.PropertyNames.T1
				ht(T2) = _DetallesControlProcesoInyeccion.PropertyNames.T2
				ht(T3) = _DetallesControlProcesoInyeccion.PropertyNames.T3
				ht(T4) = _DetallesControlProcesoInyeccion.PropertyNames.T4
				ht(T5) = _DetallesControlProcesoInyeccion.PropertyNames.T5
				ht(Firma) = _DetallesControlProcesoInyeccion.PropertyNames.Firma

			End If

			' CType on a missing entry yields Nothing rather than an error, so callers must handle
			' an unknown name themselves.
			Return CType(ht(columnName), String)

		End Function
		
		''' <summary>
		''' Stays Nothing until the first ToPropertyName call; it is separate from the table
		''' PropertyNames keeps for the reverse direction.
		''' </summary>
		Shared Private ht As Hashtable = Nothing			
	End Class
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Hora As String = "Hora"
		Public Const M1 As String = "M1"
		Public Const M2 As String = "M2"
		Public Const M3 As String = "M3"
		Public Const M4 As String = "M4"
		Public Const M5 As String = "M5"
		Public Const MD1 As String = "MD1"
		Public Const MD2 As String = "MD2"
		Public Const MD3 As String = "MD3"
		Public Const MD4 As String = "MD4"
		Public Const MD5 As String = "MD5"
		Public Const T1 As String = "T1"
		Public Const T2 As String = "T2"
		Public Const T3 As String = "T3"
		Public Const T4 As String = "T4"
		Public Const T5 As String = "T5"
		Public Const Firma As String = "Firma"

		''' <summary>
		''' Inverse of ColumnNames.ToPropertyName, with its own shared table built on the first
		''' call. "Firma" returns "Firma", and an unknown name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(Id) = _DetallesControlProcesoInyeccion.ColumnNames.Id
				ht(Consecutivo) = _DetallesControlProcesoInyeccion.ColumnNames.Consecutivo
				ht(Fecha) = _DetallesControlProcesoInyeccion.ColumnNames.Fecha
				ht(Hora) = _DetallesControlProcesoInyeccion.ColumnNames.Hora
				ht(M1) = _DetallesControlProcesoInyeccion.ColumnNames.M1
				ht(M2) = _DetallesControlProcesoInyeccion.ColumnNames.M2
				ht(M3) = _DetallesControlProcesoInyeccion.ColumnNames.M3
				ht(M4) = _DetallesControlProcesoInyeccion.ColumnNames.M4
				ht(M5) = _DetallesControlProcesoInyeccion.ColumnNames.M5
				ht(MD1) = _DetallesControlProcesoInyeccion.ColumnNames.MD1
				ht(MD2) = _DetallesControlProcesoInyeccion.ColumnNames.MD2
				ht(MD3) = _DetallesControlProcesoInyeccion.ColumnNames.MD3
				ht(MD4) = _DetallesControlProcesoInyeccion.ColumnNames.MD4
				ht(MD5) = _DetallesControlProcesoInyeccion.ColumnNames.MD5
				ht(T1) = _DetallesControlProcesoInyeccion.ColumnNames.T1
				ht(T2) = _DetallesControlProcesoInyeccion.ColumnNames.T2
				ht(T3) = _DetallesControlProcesoInyeccion.ColumnNames.T3
				ht(T4) = _DetallesControlProcesoInyeccion.ColumnNames.T4
				ht(T5) = _DetallesControlProcesoInyeccion.ColumnNames.T5
				ht(Firma) = _DetallesControlProcesoInyeccion.ColumnNames.Firma

			End If

			Return CType(ht(propertyName), String)

		End Function
		
		Shared Private ht As Hashtable = Nothing			
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string twins, each the property name with the prefix s_; for example,
	''' "s_Hora" names the string form of Hora. They allow code that works by property name to reach
	''' the string form.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"
		Public Const Hora As String = "s_Hora"
		Public Const M1 As String = "s_M1"
		Public Const M2 As String = "s_M2"
		Public Const M3 As String = "s_M3"
		Public Const M4 As String = "s_M4"
		Public Const M5 As String = "s_M5"
		Public Const MD1 As String = "s_MD1"
		Public Const MD2 As String = "s_MD2"
		Public Const MD3 As String = "s_MD3"
		Public Const MD4 As String = "s_MD4"
		Public Const MD5 As String = "s_MD5"
		Public Const T1 As String = "s_T1"
		Public Const T2 As String = "s_T2"
		Public Const T3 As String = "s_T3"
		Public Const T4 As String = "s_T4"
		Public Const T5 As String = "s_T5"
		Public Const Firma As String = "s_Firma"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Reads and writes go to the base class by column name. The value lives in the entity's
		''' current row, not in a field of this class.
		''' </summary>
		Public Overridable Property Id As System.Int32
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As System.Int32 )
				' Writing Id directly sets the key column. On insert, the command below marks @Id
				' as Output, so the value written back by the procedure is the one that ends up in
				' the row.
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Consecutivo As System.Int32
			Get
				Return MyBase.GetInteger(ColumnNames.Consecutivo)
			End Get
			Set(ByVal Value As System.Int32 )
				MyBase.SetInteger(ColumnNames.Consecutivo, Value)
			End Set
		End Property

		''' <summary>
		''' Fecha and Hora are both DateTime columns stored through GetDateTime and SetDateTime.
		''' Nothing here keeps only the date part in one or only the time part in the other.
		''' </summary>
		Public Overridable Property Fecha As System.DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As System.DateTime )
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Hora As System.DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Hora)
			End Get
			Set(ByVal Value As System.DateTime )
				MyBase.SetDateTime(ColumnNames.Hora, Value)
			End Set
		End Property

		''' <summary>
		''' No length check happens here. The 20-character limit applies only through the parameter
		''' size when the row is saved.
		''' </summary>
		Public Overridable Property M1 As System.String
			Get
				Return MyBase.GetString(ColumnNames.M1)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.M1, Value)
			End Set
		End Property

		Public Overridable Property M2 As System.String
			Get
				Return MyBase.GetString(ColumnNames.M2)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.M2, Value)
			End Set
		End Property

		Public Overridable Property M3 As System.String
			Get
				Return MyBase.GetString(ColumnNames.M3)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.M3, Value)
			End Set
		End Property

		Public Overridable Property M4 As System.String
			Get
				Return MyBase.GetString(ColumnNames.M4)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.M4, Value)
			End Set
		End Property

		Public Overridable Property M5 As System.String
			Get
				Return MyBase.GetString(ColumnNames.M5)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.M5, Value)
			End Set
		End Property

		Public Overridable Property MD1 As System.String
			Get
				Return MyBase.GetString(ColumnNames.MD1)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.MD1, Value)
			End Set
		End Property

		Public Overridable Property MD2 As System.String
			Get
				Return MyBase.GetString(ColumnNames.MD2)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.MD2, Value)
			End Set
		End Property

		Public Overridable Property MD3 As System.String
			Get
				Return MyBase.GetString(ColumnNames.MD3)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.MD3, Value)
			End Set
		End Property

		Public Overridable Property MD4 As System.String
			Get
				Return MyBase.GetString(ColumnNames.MD4)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.MD4, Value)
			End Set
		End Property

		Public Overridable Property MD5 As System.String
			Get
				Return MyBase.GetString(ColumnNames.MD5)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.MD5, Value)
			End Set
		End Property

		Public Overridable Property T1 As System.String
			Get
				Return MyBase.GetString(ColumnNames.T1)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.T1, Value)
			End Set
		End Property

		Public Overridable Property T2 As System.String
			Get
				Return MyBase.GetString(ColumnNames.T2)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.T2, Value)
			End Set
		End Property

		Public Overridable Property T3 As System.String
			Get
				Return MyBase.GetString(ColumnNames.T3)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.T3, Value)
			End Set
		End Property

		Public Overridable Property T4 As System.String
			Get
				Return MyBase.GetString(ColumnNames.T4)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.T4, Value)
			End Set
		End Property

		Public Overridable Property T5 As System.String
			Get
				Return MyBase.GetString(ColumnNames.T5)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.T5, Value)
			End Set
		End Property

		''' <summary>
		''' Firma is read and written like the other text columns; it is the last column bound in
		''' CreateParameters.
		''' </summary>
		Public Overridable Property Firma As System.String
			Get
				Return MyBase.GetString(ColumnNames.Firma)
			End Get
			Set(ByVal Value As System.String )
				MyBase.SetString(ColumnNames.Firma, Value)
			End Set
		End Property


	#End Region  

	#Region "String Properties" 

		''' <summary>
		''' String twin of Id. A null column reads as String.Empty instead of being converted.
		''' Writing String.Empty sets the column to null, and any other text is converted by
		''' SetIntegerAsString, with the result stored through the typed Id property, so an override
		''' of Id also sees the change.
		''' </summary>
		Public Overridable Property s_Id As String
			Get
				If Me.IsColumnNull(ColumnNames.Id) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Id)
				End If
			End Get
			Set(ByVal value As String)
				' In VB, the = operator on strings treats Nothing as equal to String.Empty, so
				' assigning Nothing to s_Id also sets the column to null.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' The conversion result goes through Me.Id rather than straight into the
					' column, so typed-property logic in a subclass runs for string input too.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same null mapping as s_Id for the second Int column. Reading a null Consecutivo gives
		''' "", and writing "" makes it null again.
		''' </summary>
		Public Overridable Property s_Consecutivo As String
			Get
				If Me.IsColumnNull(ColumnNames.Consecutivo) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Consecutivo)
				Else
					Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same pattern for DateTime: null reads as "", an empty write sets null, and other text
		''' goes through SetDateTimeAsString, with the result stored through Fecha.
		''' </summary>
		Public Overridable Property s_Fecha As String
			Get
				If Me.IsColumnNull(ColumnNames.Fecha) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Hora uses the same DateTime conversions as Fecha, so both string forms follow the same
		''' text format on read and write.
		''' </summary>
		Public Overridable Property s_Hora As String
			Get
				If Me.IsColumnNull(ColumnNames.Hora) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.Hora)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Hora)
				Else
					Me.Hora = MyBase.SetDateTimeAsString(ColumnNames.Hora, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Text columns still go through SetStringAsString and then the M1 property. Because of the
		''' empty check, an empty string can never be stored as a value: writing "" through s_M1
		''' always leaves the column null.
		''' </summary>
		Public Overridable Property s_M1 As String
			Get
				If Me.IsColumnNull(ColumnNames.M1) Then
					Return String.Empty
				Else
					' Only reached when the column holds a value, so the string conversion never
					' sees a null.
					Return MyBase.GetStringAsString(ColumnNames.M1)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.M1)
				Else
					Me.M1 = MyBase.SetStringAsString(ColumnNames.M1, value)
				End If
			End Set
		End Property

		Public Overridable Property s_M2 As String
			Get
				If Me.IsColumnNull(ColumnNames.M2) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.M2)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.M2)
				Else
					Me.M2 = MyBase.SetStringAsString(ColumnNames.M2, value)
				End If
			End Set
		End Property

		Public Overridable Property s_M3 As String
			Get
				If Me.IsColumnNull(ColumnNames.M3) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.M3)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.M3)
				Else
					Me.M3 = MyBase.SetStringAsString(ColumnNames.M3, value)
				End If
			End Set
		End Property

		Public Overridable Property s_M4 As String
			Get
				If Me.IsColumnNull(ColumnNames.M4) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.M4)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.M4)
				Else
					Me.M4 = MyBase.SetStringAsString(ColumnNames.M4, value)
				End If
			End Set
		End Property

		Public Overridable Property s_M5 As String
			Get
				If Me.IsColumnNull(ColumnNames.M5) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.M5)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.M5)
				Else
					Me.M5 = MyBase.SetStringAsString(ColumnNames.M5, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same rules as s_M1; reading a null MD1 and writing the result back keeps it null rather
		''' than turning it into an empty value.
		''' </summary>
		Public Overridable Property s_MD1 As String
			Get
				If Me.IsColumnNull(ColumnNames.MD1) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.MD1)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.MD1)
				Else
					Me.MD1 = MyBase.SetStringAsString(ColumnNames.MD1, value)
				End If
			End Set
		End Property

		Public Overridable Property s_MD2 As String
			Get
				If Me.IsColumnNull(ColumnNames.MD2) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.MD2)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.MD2)
				Else
					Me.MD2 = MyBase.SetStringAsString(ColumnNames.MD2, value)
				End If
			End Set
		End Property

		Public Overridable Property s_MD3 As String
			Get
				If Me.IsColumnNull(ColumnNames.MD3) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.MD3)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.MD3)
				Else
					Me.MD3 = MyBase.SetStringAsString(ColumnNames.MD3, value)
				End If
			End Set
		End Property

		Public Overridable Property s_MD4 As String
			Get
				If Me.IsColumnNull(ColumnNames.MD4) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.MD4)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.MD4)
				Else
					Me.MD4 = MyBase.SetStringAsString(ColumnNames.MD4, value)
				End If
			End Set
		End Property

		Public Overridable Property s_MD5 As String
			Get
				If Me.IsColumnNull(ColumnNames.MD5) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.MD5)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.MD5)
				Else
					Me.MD5 = MyBase.SetStringAsString(ColumnNames.MD5, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same rules as s_M1 for T1. The typed T1 property is what finally receives any non-empty
		''' text.
		''' </summary>
		Public Overridable Property s_T1 As String
			Get
				If Me.IsColumnNull(ColumnNames.T1) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.T1)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.T1)
				Else
					Me.T1 = MyBase.SetStringAsString(ColumnNames.T1, value)
				End If
			End Set
		End Property

		Public Overridable Property s_T2 As String
			Get
				If Me.IsColumnNull(ColumnNames.T2) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.T2)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.T2)
				Else
					Me.T2 = MyBase.SetStringAsString(ColumnNames.T2, value)
				End If
			End Set
		End Property

		Public Overridable Property s_T3 As String
			Get
				If Me.IsColumnNull(ColumnNames.T3) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.T3)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.T3)
				Else
					Me.T3 = MyBase.SetStringAsString(ColumnNames.T3, value)
				End If
			End Set
		End Property

		Public Overridable Property s_T4 As String
			Get
				If Me.IsColumnNull(ColumnNames.T4) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.T4)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.T4)
				Else
					Me.T4 = MyBase.SetStringAsString(ColumnNames.T4, value)
				End If
			End Set
		End Property

		Public Overridable Property s_T5 As String
			Get
				If Me.IsColumnNull(ColumnNames.T5) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.T5)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.T5)
				Else
					Me.T5 = MyBase.SetStringAsString(ColumnNames.T5, value)
				End If
			End Set
		End Property

		''' <summary>
		''' Same rules for Firma. A blank string always means null here, never an empty value.
		''' </summary>
		Public Overridable Property s_Firma As String
			Get
				If Me.IsColumnNull(ColumnNames.Firma) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Firma)
				End If
			End Get
			Set(ByVal value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Firma)
				Else
					Me.Firma = MyBase.SetStringAsString(ColumnNames.Firma, value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Protected Insert, Update, Delete Commands"	
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' Uses the same bracketed prefix scheme as the load methods, naming the Insert procedure.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesControlProcesoInyeccionInsert]" 

		CreateParameters(cmd)
		
		Dim p As SqlClient.SqlParameter
		' A throwaway parameter is read only for its name "@Id" to find the parameter
		' CreateParameters added. This has to come after that call, or the name lookup fails.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output

		Return cmd
	
	End Function	

	''' <summary>
	''' Update sends every column, Id included, as an input parameter taken from the row's Current
	''' version, so the procedure always receives the whole row, not only the changed columns.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesControlProcesoInyeccionUpdate]" 
	
		CreateParameters(cmd) 
	
		Return cmd
	
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesControlProcesoInyeccionDelete]" 

		Dim p As SqlClient.SqlParameter
		' Adds a new @Id parameter built by Parameters.Id, so it is not the same object as any
		' parameter on the insert or update command.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column in a fixed order, from Id to Firma, each bound by SourceColumn
	''' so its value is filled from the row being saved. Insert and update share this method, so a
	''' column added here reaches both commands.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlClient.SqlCommand)
	
		Dim p As SqlClient.SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		' DataRowVersion.Current takes each value from the row as it stands, with edits applied,
		' not as it was loaded.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Consecutivo)
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Hora)
		p.SourceColumn = ColumnNames.Hora
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.M1)
		p.SourceColumn = ColumnNames.M1
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.M2)
		p.SourceColumn = ColumnNames.M2
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.M3)
		p.SourceColumn = ColumnNames.M3
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.M4)
		p.SourceColumn = ColumnNames.M4
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.M5)
		p.SourceColumn = ColumnNames.M5
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MD1)
		p.SourceColumn = ColumnNames.MD1
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MD2)
		p.SourceColumn = ColumnNames.MD2
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MD3)
		p.SourceColumn = ColumnNames.MD3
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MD4)
		p.SourceColumn = ColumnNames.MD4
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MD5)
		p.SourceColumn = ColumnNames.MD5
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T1)
		p.SourceColumn = ColumnNames.T1
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T2)
		p.SourceColumn = ColumnNames.T2
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T3)
		p.SourceColumn = ColumnNames.T3
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T4)
		p.SourceColumn = ColumnNames.T4
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.T5)
		p.SourceColumn = ColumnNames.T5
		p.SourceVersion = DataRowVersion.Current

		' Firma is added last. Insert relies only on the name "@Id", so the order here does not
		' affect the Output switch.
		p = cmd.Parameters.Add(Parameters.Firma)
		p.SourceColumn = ColumnNames.Firma
		p.SourceVersion = DataRowVersion.Current


	End Sub	
	#End Region	
	
End Class
