' Maps one database table to an entity built on the dOOdads SqlClientEntity base: typed properties
' read and write the current row's columns by name, and string twins turn empty text into a column
' null. Loading goes through stored procedures whose names are SchemaStoredProcedure plus a fixed
' suffix. The insert, update and delete command builders bind each SqlParameter to a column
' through SourceColumn, so the base can move row values into procedure arguments. Where and
' Aggregate clauses are created lazily per entity, and each cached column property on them adds
' one parameter to the entity's Query the first time it is read. The nested Parameters,
' ColumnNames, PropertyNames and StringPropertyNames classes supply the names that tie properties,
' columns and procedure arguments together.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads


''' <summary>
''' Declared MustInherit, so it is only used through a subclass, which can override the Overridable
''' loaders and properties below.
''' </summary>
Public MustInherit Class _TBLCOSTOS
    Inherits SqlClientEntity

    ''' <summary>
    ''' QuerySource and MappingName both get the same table name, so queries built by the base and
    ''' column mapping refer to one table.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "TBLCOSTOS"
        Me.MappingName = "TBLCOSTOS"
    End Sub

    ''' <summary>
    ''' Forwards to the base unchanged; it exists so subclasses have an overridable point for adding
    ''' a row.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' Both clause caches are dropped before the base flush, so the next read of Where or Aggregate
    ''' builds a fresh clause object bound to this entity instead of reusing cached parameters from
    ''' before the flush.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds one cached WhereParameter per column for this entity. Reading a column property the
    ''' first time registers an Equal condition on the entity's Query, and later reads hand back
    ''' that same object until WhereClauseReset runs.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Uncached access to where parameters: every property read builds a new WhereParameter and
        ''' adds it to the query, so reading TearOff.COSTO twice adds two separate COSTO conditions.
        ''' This is the way to put more than one condition on the same column.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub

	
            Public ReadOnly Property ID() As WhereParameter
                Get
                    ' Equal is only the starting operand. The column name comes from ColumnNames
                    ' and the typed SqlParameter from Parameters, so the column and the argument
                    ' type always match.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ID, Parameters.ID, WhereParameter.Operand.Equal)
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

            Public ReadOnly Property REFERENCIA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CANTIDAD() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property COSTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.COSTO, Parameters.COSTO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property COSTOPONDERADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.COSTOPONDERADO, Parameters.COSTOPONDERADO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FECHA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHA, Parameters.FECHA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property DOCUMENTO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back reference to the owning WhereClause. It is used only to reach that clause's
            ''' private _entity and its Query.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read fills _ID_W through the tear-off and so registers one condition. Every
        ''' later read returns the cached object and adds nothing, which keeps repeated reads from
        ''' piling up duplicates.
        ''' </summary>
        Public ReadOnly Property ID() As WhereParameter 
            Get
                If _ID_W Is Nothing Then
                    _ID_W = TearOff.ID
                End If
                Return _ID_W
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

        Public ReadOnly Property REFERENCIA() As WhereParameter 
            Get
                If _REFERENCIA_W Is Nothing Then
                    _REFERENCIA_W = TearOff.REFERENCIA
                End If
                Return _REFERENCIA_W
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

        Public ReadOnly Property COSTO() As WhereParameter 
            Get
                If _COSTO_W Is Nothing Then
                    _COSTO_W = TearOff.COSTO
                End If
                Return _COSTO_W
            End Get
        End Property

        Public ReadOnly Property COSTOPONDERADO() As WhereParameter 
            Get
                If _COSTOPONDERADO_W Is Nothing Then
                    _COSTOPONDERADO_W = TearOff.COSTOPONDERADO
                End If
                Return _COSTOPONDERADO_W
            End Get
        End Property

        Public ReadOnly Property FECHA() As WhereParameter 
            Get
                If _FECHA_W Is Nothing Then
                    _FECHA_W = TearOff.FECHA
                End If
                Return _FECHA_W
            End Get
        End Property

        Public ReadOnly Property DOCUMENTO() As WhereParameter 
            Get
                If _DOCUMENTO_W Is Nothing Then
                    _DOCUMENTO_W = TearOff.DOCUMENTO
                End If
                Return _DOCUMENTO_W
            End Get
        End Property

        ''' <summary>
        ''' Nothing means no parameter has been registered for that column since construction or the
        ''' last WhereClauseReset.
        ''' </summary>
        Private _ID_W As WhereParameter = Nothing
        Private _BODEGA_W As WhereParameter = Nothing
        Private _REFERENCIA_W As WhereParameter = Nothing
        Private _CANTIDAD_W As WhereParameter = Nothing
        Private _COSTO_W As WhereParameter = Nothing
        Private _COSTOPONDERADO_W As WhereParameter = Nothing
        Private _FECHA_W As WhereParameter = Nothing
        Private _DOCUMENTO_W As WhereParameter = Nothing

	
        ''' <summary>
        ''' Both halves are needed. Clearing only the caches would leave the old conditions in the
        ''' query. Flushing only the query would leave the cached properties returning objects the
        ''' query no longer holds, so a later read would not register them again.
        ''' </summary>
        Public Sub WhereClauseReset()

        _ID_W = Nothing
        _BODEGA_W = Nothing
        _REFERENCIA_W = Nothing
        _CANTIDAD_W = Nothing
        _COSTO_W = Nothing
        _COSTOPONDERADO_W = Nothing
        _FECHA_W = Nothing
        _DOCUMENTO_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' The entity whose Query receives every parameter this clause and its tear-off create.
        ''' </summary>
        Private _entity As BusinessEntity
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Created on first use and kept, so one clause has exactly one tear-off. Its properties
        ''' still create a new parameter on each read.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Same caching scheme as WhereClause, but it registers AggregateParameter objects through
    ''' AddAggregateParameter and flushes them with FlushAggregateParameters.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read builds a new AggregateParameter for the column and adds it to the query. No
		''' aggregate function or operand is chosen here, unlike the Equal given to where
		''' parameters.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
		Public ReadOnly Property ID() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ID, Parameters.ID)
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

		Public ReadOnly Property REFERENCIA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CANTIDAD() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property COSTO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COSTO, Parameters.COSTO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property COSTOPONDERADO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COSTOPONDERADO, Parameters.COSTOPONDERADO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property FECHA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHA, Parameters.FECHA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			''' <summary>
			''' Back reference used only to reach the owning AggregateClause's entity.
			''' </summary>
			Private _clause as AggregateClause
		End Class
#End Region	

		''' <summary>
		''' The first read registers through the tear-off and caches the result. Later reads return
		''' that object without adding another parameter.
		''' </summary>
		Public ReadOnly Property ID() As AggregateParameter 
			Get
				If _ID_W Is Nothing Then
					_ID_W = TearOff.ID
				End If
				Return _ID_W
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

		Public ReadOnly Property REFERENCIA() As AggregateParameter 
			Get
				If _REFERENCIA_W Is Nothing Then
					_REFERENCIA_W = TearOff.REFERENCIA
				End If
				Return _REFERENCIA_W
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

		Public ReadOnly Property COSTO() As AggregateParameter 
			Get
				If _COSTO_W Is Nothing Then
					_COSTO_W = TearOff.COSTO
				End If
				Return _COSTO_W
			End Get
		End Property

		Public ReadOnly Property COSTOPONDERADO() As AggregateParameter 
			Get
				If _COSTOPONDERADO_W Is Nothing Then
					_COSTOPONDERADO_W = TearOff.COSTOPONDERADO
				End If
				Return _COSTOPONDERADO_W
			End Get
		End Property

		Public ReadOnly Property FECHA() As AggregateParameter 
			Get
				If _FECHA_W Is Nothing Then
					_FECHA_W = TearOff.FECHA
				End If
				Return _FECHA_W
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As AggregateParameter 
			Get
				If _DOCUMENTO_W Is Nothing Then
					_DOCUMENTO_W = TearOff.DOCUMENTO
				End If
				Return _DOCUMENTO_W
			End Get
		End Property

		''' <summary>
		''' Nothing means the column has no aggregate registered since construction or the last
		''' AggregateClauseReset.
		''' </summary>
		Private _ID_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _REFERENCIA_W As AggregateParameter = Nothing
		Private _CANTIDAD_W As AggregateParameter = Nothing
		Private _COSTO_W As AggregateParameter = Nothing
		Private _COSTOPONDERADO_W As AggregateParameter = Nothing
		Private _FECHA_W As AggregateParameter = Nothing
		Private _DOCUMENTO_W As AggregateParameter = Nothing

	
		''' <summary>
		''' Clears the caches and flushes the query's aggregate parameters together, for the same
		''' reason as WhereClauseReset: either half alone leaves the caches and the query out of
		''' step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_ID_W = Nothing
		_BODEGA_W = Nothing
		_REFERENCIA_W = Nothing
		_CANTIDAD_W = Nothing
		_COSTO_W = Nothing
		_COSTOPONDERADO_W = Nothing
		_FECHA_W = Nothing
		_DOCUMENTO_W = Nothing
		Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Owning entity whose Query collects the aggregate parameters.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Lazily created single tear-off for this clause.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				if _tearOff Is Nothing then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

	End Class

#End Region	

#Region "Where Clause"
    ''' <summary>
    ''' Nothing until Where is first read, and set back to Nothing by FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
    ''' <summary>
    ''' Passes Me to the clause, so every parameter it creates lands in this entity's Query.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If

            Return _whereClause
        End Get
    End Property

#End Region	

#Region "Aggregate Clause"
	''' <summary>
	''' Nothing until Aggregate is first read, and cleared by FlushData.
	''' </summary>
	Private _aggregateClause As AggregateClause = Nothing
	''' <summary>
	''' Built lazily around this entity, like Where.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If

			Return _aggregateClause
		End Get
	End Property

#End Region	
	
#Region "Query Method"
    ''' <summary>
    ''' Passes a Nothing parameter list, so the procedure is called with no arguments. The
    ''' SchemaStoredProcedure prefix is placed inside the square brackets ahead of the fixed
    ''' procedure name. The Boolean is whatever LoadFromSql reports.
    ''' </summary>
    Public Function LoadAll() As Boolean

        Dim parameters As ListDictionary = Nothing

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCOSTOSLoadAll]", parameters, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Overridable, so a subclass can change how a single row is fetched.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal ID As Integer) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        ' The key is a fresh @ID SqlParameter from Parameters.ID and the value is the integer, so
        ' a call with 7 sends @ID = 7 to the LoadByPrimaryKey procedure.
        parameters.Add(_TBLCOSTOS.Parameters.ID, ID)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCOSTOSLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function

#End Region

#Region "Properties"

    ''' <summary>
    ''' Every typed property reads and writes the current row by the column name in ColumnNames.
    ''' What happens on a null column or with no current row is decided by the base Get and Set
    ''' helpers.
    ''' </summary>
    Public Overridable Property ID As Integer
    Get
        Return MyBase.GetInteger(ColumnNames.ID)
    End Get
    Set(ByVal Value As Integer)
        MyBase.SetInteger(ColumnNames.ID, Value)
    End Set
    End Property

    ''' <summary>
    ''' The matching procedure argument is declared VarChar of size 3.
    ''' </summary>
    Public Overridable Property BODEGA As String
    Get
        Return MyBase.GetString(ColumnNames.BODEGA)
    End Get
    Set(ByVal Value As String)
        MyBase.SetString(ColumnNames.BODEGA, Value)
    End Set
    End Property

    ''' <summary>
    ''' The matching procedure argument is declared VarChar of size 20.
    ''' </summary>
    Public Overridable Property REFERENCIA As String
    Get
        Return MyBase.GetString(ColumnNames.REFERENCIA)
    End Get
    Set(ByVal Value As String)
        MyBase.SetString(ColumnNames.REFERENCIA, Value)
    End Set
    End Property

    ''' <summary>
    ''' Decimal column. The matching procedure argument gets no precision or scale in this class.
    ''' </summary>
    Public Overridable Property CANTIDAD As Decimal
    Get
        Return MyBase.GetDecimal(ColumnNames.CANTIDAD)
    End Get
    Set(ByVal Value As Decimal)
        MyBase.SetDecimal(ColumnNames.CANTIDAD, Value)
    End Set
    End Property

    ''' <summary>
    ''' Decimal column, read and written through the same base decimal helpers as CANTIDAD.
    ''' </summary>
    Public Overridable Property COSTO As Decimal
    Get
        Return MyBase.GetDecimal(ColumnNames.COSTO)
    End Get
    Set(ByVal Value As Decimal)
        MyBase.SetDecimal(ColumnNames.COSTO, Value)
    End Set
    End Property

    ''' <summary>
    ''' Decimal column, handled like COSTO.
    ''' </summary>
    Public Overridable Property COSTOPONDERADO As Decimal
    Get
        Return MyBase.GetDecimal(ColumnNames.COSTOPONDERADO)
    End Get
    Set(ByVal Value As Decimal)
        MyBase.SetDecimal(ColumnNames.COSTOPONDERADO, Value)
    End Set
    End Property

    ''' <summary>
    ''' Read and written as a DateTime, matching the SqlDbType.DateTime argument.
    ''' </summary>
    Public Overridable Property FECHA As DateTime
    Get
        Return MyBase.GetDateTime(ColumnNames.FECHA)
    End Get
    Set(ByVal Value As DateTime)
        MyBase.SetDateTime(ColumnNames.FECHA, Value)
    End Set
    End Property

    ''' <summary>
    ''' The matching procedure argument is declared VarChar of size 20.
    ''' </summary>
    Public Overridable Property DOCUMENTO As String
    Get
        Return MyBase.GetString(ColumnNames.DOCUMENTO)
    End Get
    Set(ByVal Value As String)
        MyBase.SetString(ColumnNames.DOCUMENTO, Value)
    End Set
    End Property


#Region "String Properties"

    ''' <summary>
    ''' Every string twin works the same way. A null column reads as String.Empty. On write, empty
    ''' text sets the column to null, and any other text is converted by the base AsString helper
    ''' and written through the typed property. For example, s_ID = "" makes ID null, and reading
    ''' s_ID then gives "".
    ''' </summary>
    Public Overridable Property s_ID As String
        Get
            If Me.IsColumnNull(ColumnNames.ID) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.ID)
            End If
        End Get
        Set(ByVal Value As String)
            ' VB's = on strings treats Nothing as equal to String.Empty, so assigning Nothing also
            ' nulls the column rather than reaching the conversion branch.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.ID)
            Else
                ' The converted value goes through the Overridable ID setter, so a subclass
                ' override of ID also sees writes made through s_ID.
                Me.ID = MyBase.SetIntegerAsString(ColumnNames.ID, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null is mapped to and from empty text. Non-empty text goes through SetStringAsString and
    ''' then the BODEGA setter.
    ''' </summary>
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

    ''' <summary>
    ''' Same null and empty-text mapping as s_BODEGA, for REFERENCIA.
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
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.REFERENCIA)
            Else
                Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Non-empty text is parsed by SetDecimalAsString. Text that does not parse is handled by that
    ''' base helper, not here.
    ''' </summary>
    Public Overridable Property s_CANTIDAD As String
        Get
            If Me.IsColumnNull(ColumnNames.CANTIDAD) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.CANTIDAD)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.CANTIDAD)
            Else
                Me.CANTIDAD = MyBase.SetDecimalAsString(ColumnNames.CANTIDAD, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same decimal string mapping as s_CANTIDAD, for COSTO.
    ''' </summary>
    Public Overridable Property s_COSTO As String
        Get
            If Me.IsColumnNull(ColumnNames.COSTO) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.COSTO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.COSTO)
            Else
                Me.COSTO = MyBase.SetDecimalAsString(ColumnNames.COSTO, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same decimal string mapping, for COSTOPONDERADO.
    ''' </summary>
    Public Overridable Property s_COSTOPONDERADO As String
        Get
            If Me.IsColumnNull(ColumnNames.COSTOPONDERADO) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.COSTOPONDERADO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.COSTOPONDERADO)
            Else
                Me.COSTOPONDERADO = MyBase.SetDecimalAsString(ColumnNames.COSTOPONDERADO, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text is converted by the base DateTime helpers in both directions. Empty text or Nothing
    ''' nulls FECHA.
    ''' </summary>
    Public Overridable Property s_FECHA As String
        Get
            If Me.IsColumnNull(ColumnNames.FECHA) Then
                Return String.Empty
            Else
                Return MyBase.GetDateTimeAsString(ColumnNames.FECHA)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.FECHA)
            Else
                Me.FECHA = MyBase.SetDateTimeAsString(ColumnNames.FECHA, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string mapping as s_BODEGA, for DOCUMENTO.
    ''' </summary>
    Public Overridable Property s_DOCUMENTO As String
        Get
            If Me.IsColumnNull(ColumnNames.DOCUMENTO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.DOCUMENTO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.DOCUMENTO)
            Else
                Me.DOCUMENTO = MyBase.SetStringAsString(ColumnNames.DOCUMENTO, Value)
            End If
        End Set
    End Property


#End Region  

#End Region  

#Region "Insert"
    Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOSTOSInsert]"
        CreateParameters(cmd)
        Dim p As SqlParameter
        ' The lookup is by the name "@ID" taken from a fresh Parameters.ID instance. It only finds
        ' a parameter because CreateParameters has already added one, so the order of these two
        ' steps matters.
        p = cmd.Parameters(Parameters.ID.ParameterName)
        p.Direction = ParameterDirection.Output

        Return cmd

    End Function
#End Region	

#Region "Update"
    ''' <summary>
    ''' All eight arguments stay Input and read the Current row version, so the procedure receives
    ''' the row as edited.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOSTOSUpdate]"
        CreateParameters(cmd)

        Return cmd

    End Function
#End Region	

#Region "Delete"
    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOSTOSDelete]"
        Dim p As SqlParameter

        p = cmd.Parameters.Add(Parameters.ID)
        p.SourceColumn = ColumnNames.ID
        p.SourceVersion = DataRowVersion.Current

        Return cmd

    End Function
#End Region	

#Region "Create Parameters"
    ''' <summary>
    ''' Shared by insert and update. Each Parameters property returns a new SqlParameter, which
    ''' matters because ADO.NET does not allow one SqlParameter to sit in two parameter collections.
    ''' Each argument is tied to its column with SourceColumn and reads the Current version.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.ID)
        p.SourceColumn = ColumnNames.ID
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.BODEGA)
        p.SourceColumn = ColumnNames.BODEGA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.REFERENCIA)
        p.SourceColumn = ColumnNames.REFERENCIA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CANTIDAD)
        p.SourceColumn = ColumnNames.CANTIDAD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.COSTO)
        p.SourceColumn = ColumnNames.COSTO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.COSTOPONDERADO)
        p.SourceColumn = ColumnNames.COSTOPONDERADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.FECHA)
        p.SourceColumn = ColumnNames.FECHA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DOCUMENTO)
        p.SourceColumn = ColumnNames.DOCUMENTO
        p.SourceVersion = DataRowVersion.Current

    End Sub	
#End Region	
	
#Region "Parameters"
    ''' <summary>
    ''' Each property builds a new SqlParameter on every read, so callers never share an instance.
    ''' Size is given for VarChar arguments and left at 0 for the int, decimal and datetime ones.
    ''' </summary>
    Protected class Parameters 
        
        Public Shared ReadOnly Property ID As SqlParameter
            Get
                Return New SqlParameter("@ID", SqlDbType.Int, 0)        
            End Get
        End Property

        Public Shared ReadOnly Property BODEGA As SqlParameter
            Get
                ' Size 3 is the VarChar length declared for @BODEGA.
                Return New SqlParameter("@BODEGA", SqlDbType.VarChar, 3)        
            End Get
        End Property

        Public Shared ReadOnly Property REFERENCIA As SqlParameter
            Get
                Return New SqlParameter("@REFERENCIA", SqlDbType.VarChar, 20)        
            End Get
        End Property

        Public Shared ReadOnly Property CANTIDAD As SqlParameter
            Get
                ' Only the SqlDbType is set. No precision or scale is given for this decimal
                ' argument.
                Return New SqlParameter("@CANTIDAD", SqlDbType.Decimal, 0)        
            End Get
        End Property

        Public Shared ReadOnly Property COSTO As SqlParameter
            Get
                Return New SqlParameter("@COSTO", SqlDbType.Decimal, 0)        
            End Get
        End Property

        Public Shared ReadOnly Property COSTOPONDERADO As SqlParameter
            Get
                Return New SqlParameter("@COSTOPONDERADO", SqlDbType.Decimal, 0)        
            End Get
        End Property

        Public Shared ReadOnly Property FECHA As SqlParameter
            Get
                Return New SqlParameter("@FECHA", SqlDbType.DateTime, 0)        
            End Get
        End Property

        Public Shared ReadOnly Property DOCUMENTO As SqlParameter
            Get
                Return New SqlParameter("@DOCUMENTO", SqlDbType.VarChar, 20)        
            End Get
        End Property

    End Class
#End Region	

#Region "ColumnNames"
    ''' <summary>
    ''' Column names as they appear in the row. The typed properties, where and aggregate parameters
    ''' and SourceColumn bindings all use these constants.
    ''' </summary>
    Public class ColumnNames
        
        Public Const ID As String = "ID"
        Public Const BODEGA As String = "BODEGA"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const COSTO As String = "COSTO"
        Public Const COSTOPONDERADO As String = "COSTOPONDERADO"
        Public Const FECHA As String = "FECHA"
        Public Const DOCUMENTO As String = "DOCUMENTO"

        ''' <summary>
        ''' Builds its lookup table on first call and then maps a column name to its property name.
        ''' In this class both names are the same string, so "COSTO" maps to "COSTO". A name not in
        ''' the table, such as "costo" (the Hashtable is case-sensitive by default), gives Nothing
        ''' because CType of a missing entry is Nothing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
                
                ht = new Hashtable
                
                ht(ID) = ColumnNames.ID
                ht(BODEGA) = ColumnNames.BODEGA
                ht(REFERENCIA) = ColumnNames.REFERENCIA
                ht(CANTIDAD) = ColumnNames.CANTIDAD
                ht(COSTO) = ColumnNames.COSTO
                ht(COSTOPONDERADO) = ColumnNames.COSTOPONDERADO
                ht(FECHA) = ColumnNames.FECHA
                ht(DOCUMENTO) = ColumnNames.DOCUMENTO

            End If

            Return CType(ht(columnName),String)

        End Function

        ''' <summary>
        ''' Shared across all instances and filled once, on the first ToPropertyName call.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing        
    End Class
#End Region	
	
#Region "PropertyNames"
    ''' <summary>
    ''' Property names of the typed accessors, the reverse direction of ColumnNames.
    ''' </summary>
    Public class PropertyNames
        
        Public Const ID As String = "ID"
        Public Const BODEGA As String = "BODEGA"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const COSTO As String = "COSTO"
        Public Const COSTOPONDERADO As String = "COSTOPONDERADO"
        Public Const FECHA As String = "FECHA"
        Public Const DOCUMENTO As String = "DOCUMENTO"

        ''' <summary>
        ''' Mirror of ToPropertyName: lazily filled table from property name to column name, with
        ''' Nothing for an unknown or differently cased name.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing then
                
                ht = new Hashtable
                
                ht(ID) = _TBLCOSTOS.ColumnNames.ID
                ht(BODEGA) = _TBLCOSTOS.ColumnNames.BODEGA
                ht(REFERENCIA) = _TBLCOSTOS.ColumnNames.REFERENCIA
                ht(CANTIDAD) = _TBLCOSTOS.ColumnNames.CANTIDAD
                ht(COSTO) = _TBLCOSTOS.ColumnNames.COSTO
                ht(COSTOPONDERADO) = _TBLCOSTOS.ColumnNames.COSTOPONDERADO
                ht(FECHA) = _TBLCOSTOS.ColumnNames.FECHA
                ht(DOCUMENTO) = _TBLCOSTOS.ColumnNames.DOCUMENTO

            End If

            Return CType(ht(propertyName),String)

        End Function

        ''' <summary>
        ''' Shared table separate from the one in ColumnNames, filled on the first ToColumnName
        ''' call.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing        
    End Class
#End Region	

#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ string twins, each being "s_" followed by the column's property name, for
    ''' code that reaches those properties by name.
    ''' </summary>
    Public class StringPropertyNames
        
        Public Const ID As String = "s_ID"
        Public Const BODEGA As String = "s_BODEGA"
        Public Const REFERENCIA As String = "s_REFERENCIA"
        Public Const CANTIDAD As String = "s_CANTIDAD"
        Public Const COSTO As String = "s_COSTO"
        Public Const COSTOPONDERADO As String = "s_COSTOPONDERADO"
        Public Const FECHA As String = "s_FECHA"
        Public Const DOCUMENTO As String = "s_DOCUMENTO"

    End Class
#End Region		
	
End Class
