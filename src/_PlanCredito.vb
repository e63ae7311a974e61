' Maps the PlanCredito table onto a dOOdads SqlClientEntity. Typed and string properties read and
' write the current row's columns by name. Stored procedures, whose names are built from
' SchemaStoredProcedure, load, insert, update and delete rows. Queries are built through Where and
' Aggregate, which are created on first use and register WhereParameter and AggregateParameter
' objects with the entity's Query; each clause keeps at most one cached parameter per column until
' its reset method clears the cache and flushes the Query's list. Parameters hands out a new
' SqlParameter on every read, and ColumnNames, PropertyNames and StringPropertyNames hold the name
' constants that tie properties, query parameters and command SourceColumns to the same columns.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads


''' <summary>
''' Being MustInherit, this class is used only through a derived class. Every data property is
''' Overridable, and each s_ setter assigns through the typed property, so an override in a derived
''' class also sees values that arrive as text.
''' </summary>
Public MustInherit Class _PlanCredito
    Inherits SqlClientEntity

    ''' <summary>
    ''' Gives the base entity the table name through two separate properties, so renaming the table
    ''' means changing both strings together.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "PlanCredito"
        Me.MappingName = "PlanCredito"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters on this entity's columns: the TearOff properties make a new
    ''' parameter on every read, while the properties below hand back one cached parameter per
    ''' column.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is kept so that every parameter made through this clause is added to that
        ''' entity's Query and to no other.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' The TearOff object is created on the first read and reused afterwards, but each property
        ''' read on it still makes and registers a new parameter.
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
        ''' Each property builds a WhereParameter from the column name, a fresh SqlParameter and the
        ''' Equal operand, adds it to the entity's Query, and returns it. Reading the same property
        ''' twice therefore registers two parameters on one column, which is how a column gets more
        ''' than one condition.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


            ''' <summary>
            ''' The parameter is registered before it is returned, so the caller fills in an object
            ''' that is already part of the pending query.
            ''' </summary>
            Public ReadOnly Property Numero() As WhereParameter
                Get
                    ' Parameters.Numero makes a new SqlParameter on every read, so this
                    ' WhereParameter never shares its SqlParameter with any other parameter or
                    ' command.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
                    ' Registration happens inside a property getter, so simply reading
                    ' TearOff.Numero, even in a debugger watch, adds a condition to the query.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    ' Paired with the DateTime SqlParameter for the Fecha column.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Factura() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Factura, Parameters.Factura, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Valor() As WhereParameter
                Get
                    ' Paired with a Decimal SqlParameter that has no precision or scale set here.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Nit() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FormaPago() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FormaPago, Parameters.FormaPago, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Meses() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Meses, Parameters.Meses, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Dias() As WhereParameter
                Get
                    ' Dias, like NumeroCuotas, uses an Int SqlParameter.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Dias, Parameters.Dias, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NumeroCuotas() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NumeroCuotas, Parameters.NumeroCuotas, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CuotaInicial() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CuotaInicial, Parameters.CuotaInicial, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Interes() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Interes, Parameters.Interes, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property InteresMora() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.InteresMora, Parameters.InteresMora, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ConfiguracionCredito() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ConfiguracionCredito, Parameters.ConfiguracionCredito, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back-reference to the owning clause; every property above goes through it to reach
            ''' the entity's Query.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read creates and registers the parameter through TearOff, and later reads
        ''' return that same object. For example, reading Where.Numero three times adds one
        ''' parameter to the Query, not three, until WhereClauseReset clears the cache.
        ''' </summary>
        Public ReadOnly Property Numero() As WhereParameter 
            Get
                If _Numero_W Is Nothing Then
                    _Numero_W = TearOff.Numero
                End If
                Return _Numero_W
            End Get
        End Property

        ''' <summary>
        ''' Same caching as Numero; TearOff.Fecha is reached only while the cache slot is Nothing.
        ''' </summary>
        Public ReadOnly Property Fecha() As WhereParameter 
            Get
                If _Fecha_W Is Nothing Then
                    _Fecha_W = TearOff.Fecha
                End If
                Return _Fecha_W
            End Get
        End Property

        Public ReadOnly Property Factura() As WhereParameter 
            Get
                If _Factura_W Is Nothing Then
                    _Factura_W = TearOff.Factura
                End If
                Return _Factura_W
            End Get
        End Property

        Public ReadOnly Property Valor() As WhereParameter 
            Get
                If _Valor_W Is Nothing Then
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
            End Get
        End Property

        Public ReadOnly Property Nit() As WhereParameter 
            Get
                If _Nit_W Is Nothing Then
                    _Nit_W = TearOff.Nit
                End If
                Return _Nit_W
            End Get
        End Property

        Public ReadOnly Property FormaPago() As WhereParameter 
            Get
                If _FormaPago_W Is Nothing Then
                    _FormaPago_W = TearOff.FormaPago
                End If
                Return _FormaPago_W
            End Get
        End Property

        Public ReadOnly Property Meses() As WhereParameter 
            Get
                If _Meses_W Is Nothing Then
                    _Meses_W = TearOff.Meses
                End If
                Return _Meses_W
            End Get
        End Property

        Public ReadOnly Property Dias() As WhereParameter 
            Get
                If _Dias_W Is Nothing Then
                    _Dias_W = TearOff.Dias
                End If
                Return _Dias_W
            End Get
        End Property

        Public ReadOnly Property NumeroCuotas() As WhereParameter 
            Get
                If _NumeroCuotas_W Is Nothing Then
                    _NumeroCuotas_W = TearOff.NumeroCuotas
                End If
                Return _NumeroCuotas_W
            End Get
        End Property

        ''' <summary>
        ''' CuotaInicial follows the same pattern; its cache slot is cleared only by
        ''' WhereClauseReset or by FlushData discarding the whole clause.
        ''' </summary>
        Public ReadOnly Property CuotaInicial() As WhereParameter 
            Get
                If _CuotaInicial_W Is Nothing Then
                    _CuotaInicial_W = TearOff.CuotaInicial
                End If
                Return _CuotaInicial_W
            End Get
        End Property

        Public ReadOnly Property Interes() As WhereParameter 
            Get
                If _Interes_W Is Nothing Then
                    _Interes_W = TearOff.Interes
                End If
                Return _Interes_W
            End Get
        End Property

        Public ReadOnly Property InteresMora() As WhereParameter 
            Get
                If _InteresMora_W Is Nothing Then
                    _InteresMora_W = TearOff.InteresMora
                End If
                Return _InteresMora_W
            End Get
        End Property

        ''' <summary>
        ''' This is the last of the thirteen cached columns, and each one has a matching slot below
        ''' and a matching line in WhereClauseReset.
        ''' </summary>
        Public ReadOnly Property ConfiguracionCredito() As WhereParameter 
            Get
                If _ConfiguracionCredito_W Is Nothing Then
                    _ConfiguracionCredito_W = TearOff.ConfiguracionCredito
                End If
                Return _ConfiguracionCredito_W
            End Get
        End Property

        ''' <summary>
        ''' Cache slots for the properties above; Nothing means this clause has not yet registered a
        ''' parameter for that column.
        ''' </summary>
        Private _Numero_W As WhereParameter = Nothing
        Private _Fecha_W As WhereParameter = Nothing
        Private _Factura_W As WhereParameter = Nothing
        Private _Valor_W As WhereParameter = Nothing
        Private _Nit_W As WhereParameter = Nothing
        Private _FormaPago_W As WhereParameter = Nothing
        Private _Meses_W As WhereParameter = Nothing
        Private _Dias_W As WhereParameter = Nothing
        Private _NumeroCuotas_W As WhereParameter = Nothing
        Private _CuotaInicial_W As WhereParameter = Nothing
        Private _Interes_W As WhereParameter = Nothing
        Private _InteresMora_W As WhereParameter = Nothing
        Private _ConfiguracionCredito_W As WhereParameter = Nothing

			''' <summary>
			''' Both steps are needed. Clearing only the caches would leave the old conditions in
			''' the Query. Flushing only the Query would leave the caches pointing at parameters
			''' that are no longer registered, so later reads would return them without adding them
			''' again.
			''' </summary>
			Public Sub WhereClauseReset()

			_Numero_W = Nothing
			_Fecha_W = Nothing
			_Factura_W = Nothing
			_Valor_W = Nothing
			_Nit_W = Nothing
			_FormaPago_W = Nothing
			_Meses_W = Nothing
			_Dias_W = Nothing
			_NumeroCuotas_W = Nothing
			_CuotaInicial_W = Nothing
			_Interes_W = Nothing
			_InteresMora_W = Nothing
			_ConfiguracionCredito_W = Nothing
				' Parameters added through TearOff have no cache slot, so this call on the Query
				' is the only step here that can clear them.
				Me._entity.Query.FlushWhereParameters()

			End Sub
	
        ''' <summary>
        ''' The entity whose Query receives every parameter made through this clause.
        ''' </summary>
        Private _entity As BusinessEntity
        ''' <summary>
        ''' Created on the first read of TearOff and then reused by all cached properties of this
        ''' clause.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter
    End Class

    ''' <summary>
    ''' The clause is created on first use and bound to this entity. Later reads return the same
    ''' clause, so its caches survive between queries until WhereClauseReset runs or FlushData sets
    ''' the field back to Nothing.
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
    ''' Nothing until Where is first read, and again after FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Follows the same pattern as WhereClause, but produces AggregateParameter objects and adds
    ''' them to the Query's aggregate list.
    ''' </summary>
    Public Class AggregateClause

        ''' <summary>
        ''' The entity is kept so that every aggregate made here is added to that entity's Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created once per clause; each property read on it still adds a new aggregate.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffAggregateParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

#Region "AggregateParameter TearOff's"
    ''' <summary>
    ''' Each property builds an AggregateParameter from the column name and a fresh SqlParameter,
    ''' adds it to the entity's Query and returns it, so two reads add two aggregates on the same
    ''' column.
    ''' </summary>
    Public Class TearOffAggregateParameter

        Public Sub New(ByVal clause As AggregateClause)
            Me._clause = clause
        End Sub
	
        Public ReadOnly Property Numero() As AggregateParameter
            Get
                ' Unlike the where version, no operand is given; the column and its SqlParameter
                ' are all that is passed.
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
                ' As with the where tear-offs, reading the property alone changes the pending
                ' query.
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

        Public ReadOnly Property Factura() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Factura, Parameters.Factura)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Valor() As AggregateParameter
            Get
                ' Valor is paired with a Decimal SqlParameter, the same type that Meses,
                ' CuotaInicial, Interes and InteresMora use.
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Nit() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, Parameters.Nit)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property FormaPago() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FormaPago, Parameters.FormaPago)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Meses() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Meses, Parameters.Meses)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Dias() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Dias, Parameters.Dias)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property NumeroCuotas() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NumeroCuotas, Parameters.NumeroCuotas)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property CuotaInicial() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CuotaInicial, Parameters.CuotaInicial)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Interes() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Interes, Parameters.Interes)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property InteresMora() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.InteresMora, Parameters.InteresMora)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property ConfiguracionCredito() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ConfiguracionCredito, Parameters.ConfiguracionCredito)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


        ''' <summary>
        ''' Back-reference used to reach the entity's Query.
        ''' </summary>
        Private _clause as AggregateClause
    End Class
#End Region	

        ''' <summary>
        ''' The first read registers the aggregate through TearOff, and later reads return the
        ''' cached object without adding it again.
        ''' </summary>
        Public ReadOnly Property Numero() As AggregateParameter
            Get
                If _Numero_W Is Nothing Then
                    _Numero_W = TearOff.Numero
                End If
                Return _Numero_W
            End Get
        End Property

        ''' <summary>
        ''' Same caching as Numero, applied to the Fecha column.
        ''' </summary>
        Public ReadOnly Property Fecha() As AggregateParameter
            Get
                If _Fecha_W Is Nothing Then
                    _Fecha_W = TearOff.Fecha
                End If
                Return _Fecha_W
            End Get
        End Property

        Public ReadOnly Property Factura() As AggregateParameter
            Get
                If _Factura_W Is Nothing Then
                    _Factura_W = TearOff.Factura
                End If
                Return _Factura_W
            End Get
        End Property

        Public ReadOnly Property Valor() As AggregateParameter
            Get
                If _Valor_W Is Nothing Then
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
            End Get
        End Property

        Public ReadOnly Property Nit() As AggregateParameter
            Get
                If _Nit_W Is Nothing Then
                    _Nit_W = TearOff.Nit
                End If
                Return _Nit_W
            End Get
        End Property

        Public ReadOnly Property FormaPago() As AggregateParameter
            Get
                If _FormaPago_W Is Nothing Then
                    _FormaPago_W = TearOff.FormaPago
                End If
                Return _FormaPago_W
            End Get
        End Property

        Public ReadOnly Property Meses() As AggregateParameter
            Get
                If _Meses_W Is Nothing Then
                    _Meses_W = TearOff.Meses
                End If
                Return _Meses_W
            End Get
        End Property

        Public ReadOnly Property Dias() As AggregateParameter
            Get
                If _Dias_W Is Nothing Then
                    _Dias_W = TearOff.Dias
                End If
                Return _Dias_W
            End Get
        End Property

        Public ReadOnly Property NumeroCuotas() As AggregateParameter
            Get
                If _NumeroCuotas_W Is Nothing Then
                    _NumeroCuotas_W = TearOff.NumeroCuotas
                End If
                Return _NumeroCuotas_W
            End Get
        End Property

        Public ReadOnly Property CuotaInicial() As AggregateParameter
            Get
                If _CuotaInicial_W Is Nothing Then
                    _CuotaInicial_W = TearOff.CuotaInicial
                End If
                Return _CuotaInicial_W
            End Get
        End Property

        Public ReadOnly Property Interes() As AggregateParameter
            Get
                If _Interes_W Is Nothing Then
                    _Interes_W = TearOff.Interes
                End If
                Return _Interes_W
            End Get
        End Property

        Public ReadOnly Property InteresMora() As AggregateParameter
            Get
                If _InteresMora_W Is Nothing Then
                    _InteresMora_W = TearOff.InteresMora
                End If
                Return _InteresMora_W
            End Get
        End Property

        ''' <summary>
        ''' Last of the thirteen cached aggregate columns, each with a slot below and a line in
        ''' AggregateClauseReset.
        ''' </summary>
        Public ReadOnly Property ConfiguracionCredito() As AggregateParameter
            Get
                If _ConfiguracionCredito_W Is Nothing Then
                    _ConfiguracionCredito_W = TearOff.ConfiguracionCredito
                End If
                Return _ConfiguracionCredito_W
            End Get
        End Property

        ''' <summary>
        ''' Cache slots; Nothing means no aggregate has been registered yet for that column through
        ''' the cached properties.
        ''' </summary>
        Private _Numero_W As AggregateParameter = Nothing
        Private _Fecha_W As AggregateParameter = Nothing
        Private _Factura_W As AggregateParameter = Nothing
        Private _Valor_W As AggregateParameter = Nothing
        Private _Nit_W As AggregateParameter = Nothing
        Private _FormaPago_W As AggregateParameter = Nothing
        Private _Meses_W As AggregateParameter = Nothing
        Private _Dias_W As AggregateParameter = Nothing
        Private _NumeroCuotas_W As AggregateParameter = Nothing
        Private _CuotaInicial_W As AggregateParameter = Nothing
        Private _Interes_W As AggregateParameter = Nothing
        Private _InteresMora_W As AggregateParameter = Nothing
        Private _ConfiguracionCredito_W As AggregateParameter = Nothing

			''' <summary>
			''' Clears every cache slot and then flushes the Query's aggregate list. Doing only one
			''' of the two would either leave stale aggregates in the Query or leave cached objects
			''' that are no longer registered and would not be re-added.
			''' </summary>
			Public Sub AggregateClauseReset()

			_Numero_W = Nothing
			_Fecha_W = Nothing
			_Factura_W = Nothing
			_Valor_W = Nothing
			_Nit_W = Nothing
			_FormaPago_W = Nothing
			_Meses_W = Nothing
			_Dias_W = Nothing
			_NumeroCuotas_W = Nothing
			_CuotaInicial_W = Nothing
			_Interes_W = Nothing
			_InteresMora_W = Nothing
			_ConfiguracionCredito_W = Nothing
				' Aggregates added through TearOff have no cache slot, so only this Query call can
				' clear them.
				Me._entity.Query.FlushAggregateParameters()

			End Sub
	
        ''' <summary>
        ''' The entity whose Query receives the aggregates.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
    End Class

    ''' <summary>
    ''' The clause is created on first use and kept until FlushData clears the field, so its caches
    ''' persist across reads.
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
    ''' Nothing until Aggregate is first read, and again after FlushData.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
#End Region	

    ''' <summary>
    ''' Only forwards to the base, so this class sets no column of the new row itself.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

	''' <summary>
	''' Both clause objects are dropped before the base flush, so the next read of Where or
	''' Aggregate builds a new clause with empty caches instead of returning parameters cached for
	''' an earlier query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub

    ''' <summary>
    ''' Passes a Nothing parameter list, so the procedure is called with no arguments; the Boolean
    ''' result is whatever LoadFromSql returns.
    ''' </summary>
    Public Function LoadAll() As Boolean
        Dim paramList As ListDictionary = Nothing
        
        ' The brackets wrap the prefix as well as the procedure name; for example, a
        ' SchemaStoredProcedure of "dbo." produces the command text
        ' "[dbo.proc_PlanCreditoLoadAll]".
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_PlanCreditoLoadAll]", paramList, CommandType.StoredProcedure)
    End Function


    ''' <summary>
    ''' Numero serves as the key. It is passed as-is in a one-entry list, so a Nothing argument
    ''' reaches LoadFromSql unchanged.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean


        ' Each call builds its own list, so no parameter state carries over between loads.
        Dim paramList As ListDictionary = New ListDictionary()
        ' The key is the new VarChar(20) @Numero SqlParameter object itself, and the value is the
        ' string to look up.
        paramList.Add(Parameters.Numero, Numero)

        ' Uses the same bracketed prefix scheme as LoadAll, with the procedure name ending in
        ' LoadByPrimaryKey.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_PlanCreditoLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)

    End Function

#Region "Parameters"
    ''' <summary>
    ''' Every Shared property returns a new SqlParameter. This matters because ADO.NET lets a
    ''' SqlParameter belong to only one SqlParameterCollection at a time, so a single shared
    ''' instance could not be added to both the insert and the update command.
    ''' </summary>
    Protected class Parameters 
        
        Public Shared ReadOnly Property Numero As SqlParameter
            Get
                ' VarChar with size 20; Factura and Nit use the same size.
                Return New SqlParameter("@Numero", SqlDbType.VarChar, 20)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fecha As SqlParameter
            Get
                ' For a fixed-size type such as DateTime, the size of 0 passed here carries no
                ' length limit.
                Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Factura As SqlParameter
            Get
                Return New SqlParameter("@Factura", SqlDbType.VarChar, 20)
            End Get
        End Property
        
        Public Shared ReadOnly Property Valor As SqlParameter
            Get
                ' Decimal with size 0 and no precision or scale assigned in this class.
                Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Nit As SqlParameter
            Get
                Return New SqlParameter("@Nit", SqlDbType.VarChar, 20)
            End Get
        End Property
        
        Public Shared ReadOnly Property FormaPago As SqlParameter
            Get
                ' VarChar with size 2, the same size that ConfiguracionCredito uses.
                Return New SqlParameter("@FormaPago", SqlDbType.VarChar, 2)
            End Get
        End Property
        
        Public Shared ReadOnly Property Meses As SqlParameter
            Get
                Return New SqlParameter("@Meses", SqlDbType.Decimal, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Dias As SqlParameter
            Get
                ' Int for Dias; NumeroCuotas is the only other integer column.
                Return New SqlParameter("@Dias", SqlDbType.Int, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property NumeroCuotas As SqlParameter
            Get
                Return New SqlParameter("@NumeroCuotas", SqlDbType.Int, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property CuotaInicial As SqlParameter
            Get
                Return New SqlParameter("@CuotaInicial", SqlDbType.Decimal, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property Interes As SqlParameter
            Get
                Return New SqlParameter("@Interes", SqlDbType.Decimal, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property InteresMora As SqlParameter
            Get
                Return New SqlParameter("@InteresMora", SqlDbType.Decimal, 0)
            End Get
        End Property
        
        Public Shared ReadOnly Property ConfiguracionCredito As SqlParameter
            Get
                ' The last of the thirteen parameters; the order of the properties follows
                ' ColumnNames.
                Return New SqlParameter("@ConfiguracionCredito", SqlDbType.VarChar, 2)
            End Get
        End Property
        
    End Class
#End Region	

#Region "ColumnNames"
    ''' <summary>
    ''' Database column names. They serve as keys for row access, query parameters and command
    ''' SourceColumns; here each one equals its property name, so the two mapping functions return
    ''' their input for known names.
    ''' </summary>
    Public class ColumnNames
        
        Public Const Numero As String = "Numero"
        Public Const Fecha As String = "Fecha"
        Public Const Factura As String = "Factura"
        Public Const Valor As String = "Valor"
        Public Const Nit As String = "Nit"
        Public Const FormaPago As String = "FormaPago"
        Public Const Meses As String = "Meses"
        Public Const Dias As String = "Dias"
        Public Const NumeroCuotas As String = "NumeroCuotas"
        Public Const CuotaInicial As String = "CuotaInicial"
        Public Const Interes As String = "Interes"
        Public Const InteresMora As String = "InteresMora"
        Public Const ConfiguracionCredito As String = "ConfiguracionCredito"

        ''' <summary>
        ''' Builds the shared table on the first call and reuses it afterwards. A name that is not
        ''' in the table returns Nothing, because the Hashtable indexer yields Nothing for a missing
        ''' key; the default comparer is case-sensitive, so "numero" maps to Nothing while "Numero"
        ''' maps to "Numero".
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
                            
                ht = new Hashtable
				ht(Numero) = PropertyNames.Numero
				ht(Fecha) = PropertyNames.Fecha
				ht(Factura) = PropertyNames.Factura
				ht(Valor) = PropertyNames.Valor
				ht(Nit) = PropertyNames.Nit
				ht(FormaPago) = PropertyNames.FormaPago
				ht(Meses) = PropertyNames.Meses
				ht(Dias) = PropertyNames.Dias
				ht(NumeroCuotas) = PropertyNames.NumeroCuotas
				ht(CuotaInicial) = PropertyNames.CuotaInicial
				ht(Interes) = PropertyNames.Interes
				ht(InteresMora) = PropertyNames.InteresMora
				ht(ConfiguracionCredito) = PropertyNames.ConfiguracionCredito

			End If
            
            ' CType turns a missing entry into a Nothing String rather than raising an error.
            Return CType(ht(columnName), String)
            
        End Function
        
        ''' <summary>
        ''' Shared by all instances and by both lookups in this class; it stays Nothing until the
        ''' first call to ToPropertyName.
        ''' </summary>
        Shared ht As Hashtable
        
    End Class
#End Region	

#Region "PropertyNames"
    ''' <summary>
    ''' Property names of the typed accessors; each value matches the ColumnNames constant of the
    ''' same name.
    ''' </summary>
    Public class PropertyNames
        
        Public Const Numero As String = "Numero"
        Public Const Fecha As String = "Fecha"
        Public Const Factura As String = "Factura"
        Public Const Valor As String = "Valor"
        Public Const Nit As String = "Nit"
        Public Const FormaPago As String = "FormaPago"
        Public Const Meses As String = "Meses"
        Public Const Dias As String = "Dias"
        Public Const NumeroCuotas As String = "NumeroCuotas"
        Public Const CuotaInicial As String = "CuotaInicial"
        Public Const Interes As String = "Interes"
        Public Const InteresMora As String = "InteresMora"
        Public Const ConfiguracionCredito As String = "ConfiguracionCredito"

        ''' <summary>
        ''' The reverse lookup of ToPropertyName, with the same lazy fill and the same Nothing
        ''' result for an unknown or differently cased name.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then
                            
                ht = new Hashtable
				ht(Numero) = ColumnNames.Numero
				ht(Fecha) = ColumnNames.Fecha
				ht(Factura) = ColumnNames.Factura
				ht(Valor) = ColumnNames.Valor
				ht(Nit) = ColumnNames.Nit
				ht(FormaPago) = ColumnNames.FormaPago
				ht(Meses) = ColumnNames.Meses
				ht(Dias) = ColumnNames.Dias
				ht(NumeroCuotas) = ColumnNames.NumeroCuotas
				ht(CuotaInicial) = ColumnNames.CuotaInicial
				ht(Interes) = ColumnNames.Interes
				ht(InteresMora) = ColumnNames.InteresMora
				ht(ConfiguracionCredito) = ColumnNames.ConfiguracionCredito

			End If
            
            Return CType(ht(propertyName), String)
            
        End Function
        
        ''' <summary>
        ''' This table is separate from the one in ColumnNames; it is filled on the first call to
        ''' ToColumnName.
        ''' </summary>
        Shared ht As Hashtable
        
    End Class
#End Region	

#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ text properties, each formed by adding "s_" to the typed property name; for
    ''' example, Valor becomes "s_Valor".
    ''' </summary>
    Public class StringPropertyNames
        
        Public Const Numero As String = "s_Numero"
        Public Const Fecha As String = "s_Fecha"
        Public Const Factura As String = "s_Factura"
        Public Const Valor As String = "s_Valor"
        Public Const Nit As String = "s_Nit"
        Public Const FormaPago As String = "s_FormaPago"
        Public Const Meses As String = "s_Meses"
        Public Const Dias As String = "s_Dias"
        Public Const NumeroCuotas As String = "s_NumeroCuotas"
        Public Const CuotaInicial As String = "s_CuotaInicial"
        Public Const Interes As String = "s_Interes"
        Public Const InteresMora As String = "s_InteresMora"
        Public Const ConfiguracionCredito As String = "s_ConfiguracionCredito"

	End Class
#End Region		
	
#Region "Properties" 
    ''' <summary>
    ''' Reads and writes the current row through the base class using the column name, not the
    ''' property name, as the key.
    ''' </summary>
    Public Overridable Property Numero As String
        Get
            Return MyBase.GetString(ColumnNames.Numero)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Numero, Value)
        End Set
    End Property

    ''' <summary>
    ''' The DateTime accessor for Fecha; s_Fecha offers the same column as text.
    ''' </summary>
    Public Overridable Property Fecha As DateTime
        Get
            Return MyBase.GetDateTime(ColumnNames.Fecha)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.Fecha, Value)
        End Set
    End Property

    Public Overridable Property Factura As String
        Get
            Return MyBase.GetString(ColumnNames.Factura)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Factura, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal accessor; Meses, CuotaInicial, Interes and InteresMora use the same base calls.
    ''' </summary>
    Public Overridable Property Valor As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Valor)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Valor, Value)
        End Set
    End Property

    Public Overridable Property Nit As String
        Get
            Return MyBase.GetString(ColumnNames.Nit)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Nit, Value)
        End Set
    End Property

    Public Overridable Property FormaPago As String
        Get
            Return MyBase.GetString(ColumnNames.FormaPago)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.FormaPago, Value)
        End Set
    End Property

    Public Overridable Property Meses As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Meses)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Meses, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer accessor; NumeroCuotas uses the same pair of base calls.
    ''' </summary>
    Public Overridable Property Dias As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Dias)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Dias, Value)
        End Set
    End Property

    Public Overridable Property NumeroCuotas As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.NumeroCuotas)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.NumeroCuotas, Value)
        End Set
    End Property

    Public Overridable Property CuotaInicial As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.CuotaInicial)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.CuotaInicial, Value)
        End Set
    End Property

    Public Overridable Property Interes As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Interes)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Interes, Value)
        End Set
    End Property

    Public Overridable Property InteresMora As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.InteresMora)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.InteresMora, Value)
        End Set
    End Property

    Public Overridable Property ConfiguracionCredito As String
        Get
            Return MyBase.GetString(ColumnNames.ConfiguracionCredito)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.ConfiguracionCredito, Value)
        End Set
    End Property


#End Region  
	
#Region "String Properties" 

    ''' <summary>
    ''' Text view of Numero. A null column reads as String.Empty, and writing String.Empty sets the
    ''' column back to null, so null and empty text cannot be told apart through this property.
    ''' </summary>
    Public Overridable Property s_Numero As String
        Get
            If Me.IsColumnNull(ColumnNames.Numero) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Numero)
            End If
        End Get
        Set(ByVal Value As String)
            ' In Visual Basic, String.Empty = Nothing evaluates to True, so assigning Nothing also
            ' nulls the column; text made only of spaces is not equal and goes to the base
            ' conversion instead.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Numero)
            Else
                ' The base converts the text, and the result is stored through the Overridable
                ' typed property rather than written directly, so a derived override of Numero
                ' also runs.
                Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The date text is produced and parsed by the base DateTime helpers; any non-empty string,
    ''' including one made of spaces, is handed to the parser instead of nulling the column.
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
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Fecha)
            Else
                ' The parsed DateTime is written through the Fecha property, so the column holds a
                ' date value, not the text.
                Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Factura As String
        Get
            If Me.IsColumnNull(ColumnNames.Factura) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Factura)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Factura)
            Else
                Me.Factura = MyBase.SetStringAsString(ColumnNames.Factura, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal text goes through the base decimal helpers in both directions, while String.Empty
    ''' still maps to null.
    ''' </summary>
    Public Overridable Property s_Valor As String
        Get
            If Me.IsColumnNull(ColumnNames.Valor) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Valor)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Valor)
            Else
                ' The converted Decimal is written through the Valor property, so Valor overrides
                ' apply.
                Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Nit As String
        Get
            If Me.IsColumnNull(ColumnNames.Nit) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Nit)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Nit)
            Else
                Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_FormaPago As String
        Get
            If Me.IsColumnNull(ColumnNames.FormaPago) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.FormaPago)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.FormaPago)
            Else
                Me.FormaPago = MyBase.SetStringAsString(ColumnNames.FormaPago, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Meses is a decimal column, so text such as a fractional month count is parsed as a Decimal,
    ''' not as an integer.
    ''' </summary>
    Public Overridable Property s_Meses As String
        Get
            If Me.IsColumnNull(ColumnNames.Meses) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Meses)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Meses)
            Else
                Me.Meses = MyBase.SetDecimalAsString(ColumnNames.Meses, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer column; the text is converted by the base integer helpers before it reaches Dias.
    ''' </summary>
    Public Overridable Property s_Dias As String
        Get
            If Me.IsColumnNull(ColumnNames.Dias) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Dias)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Dias)
            Else
                Me.Dias = MyBase.SetIntegerAsString(ColumnNames.Dias, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same integer handling as s_Dias, applied to NumeroCuotas.
    ''' </summary>
    Public Overridable Property s_NumeroCuotas As String
        Get
            If Me.IsColumnNull(ColumnNames.NumeroCuotas) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.NumeroCuotas)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.NumeroCuotas)
            Else
                Me.NumeroCuotas = MyBase.SetIntegerAsString(ColumnNames.NumeroCuotas, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_CuotaInicial As String
        Get
            If Me.IsColumnNull(ColumnNames.CuotaInicial) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.CuotaInicial)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.CuotaInicial)
            Else
                Me.CuotaInicial = MyBase.SetDecimalAsString(ColumnNames.CuotaInicial, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Interes As String
        Get
            If Me.IsColumnNull(ColumnNames.Interes) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Interes)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Interes)
            Else
                Me.Interes = MyBase.SetDecimalAsString(ColumnNames.Interes, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_InteresMora As String
        Get
            If Me.IsColumnNull(ColumnNames.InteresMora) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.InteresMora)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.InteresMora)
            Else
                Me.InteresMora = MyBase.SetDecimalAsString(ColumnNames.InteresMora, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String column; the text is passed through the base string helpers, and only empty or Nothing
    ''' values null it.
    ''' </summary>
    Public Overridable Property s_ConfiguracionCredito As String
        Get
            If Me.IsColumnNull(ColumnNames.ConfiguracionCredito) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.ConfiguracionCredito)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.ConfiguracionCredito)
            Else
                Me.ConfiguracionCredito = MyBase.SetStringAsString(ColumnNames.ConfiguracionCredito, Value)
            End If
        End Set
    End Property


#End Region  

#Region "Update Command Functions"
    ''' <summary>
    ''' The command is returned with no connection or transaction set here. All thirteen column
    ''' parameters come from CreateParameters, so the insert procedure must accept every one of
    ''' those parameter names.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
        
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        ' Uses the same bracketed prefix form as the load procedures.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_PlanCreditoInsert]" 
    
        Me.CreateParameters(cmd)
    
        Return cmd
    
    End Function

    ''' <summary>
    ''' Uses the same thirteen parameters as the insert command, so both procedures must declare
    ''' identical parameter names.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_PlanCreditoUpdate]" 
    
        Me.CreateParameters(cmd)
    
        Return cmd
    
    End Function

    Protected Overrides Function GetDeleteCommand() As IDbCommand
        
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_PlanCreditoDelete]" 
    
        Dim p As SqlParameter
        ' A fresh SqlParameter from Parameters, so this command's collection owns it and no other
        ' command shares it.
        p = cmd.Parameters.Add(Parameters.Numero)
        p.SourceColumn = ColumnNames.Numero
        ' SourceColumn and SourceVersion let whatever executes the command per row take the value
        ' from the Numero column of that row.
        p.SourceVersion = DataRowVersion.Current

        Return cmd
    
    End Function	

    ''' <summary>
    ''' Adds one parameter per column, each bound by SourceColumn to its ColumnNames constant and
    ''' reading the Current row version. With CommandType.StoredProcedure, SqlClient matches
    ''' parameters by their @ names, so the order in which they are added does not line them up with
    ''' the procedure.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
    
        Dim p As SqlParameter
        ' Each call adds new SqlParameter objects, so the insert and update commands never share
        ' one.
        p = cmd.Parameters.Add(Parameters.Numero)
        p.SourceColumn = ColumnNames.Numero
        ' Current means the value comes from the row as it stands now, including unsaved edits.
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Fecha)
        p.SourceColumn = ColumnNames.Fecha
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Factura)
        p.SourceColumn = ColumnNames.Factura
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Valor)
        p.SourceColumn = ColumnNames.Valor
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Nit)
        p.SourceColumn = ColumnNames.Nit
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.FormaPago)
        p.SourceColumn = ColumnNames.FormaPago
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Meses)
        p.SourceColumn = ColumnNames.Meses
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Dias)
        p.SourceColumn = ColumnNames.Dias
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NumeroCuotas)
        p.SourceColumn = ColumnNames.NumeroCuotas
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CuotaInicial)
        p.SourceColumn = ColumnNames.CuotaInicial
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Interes)
        p.SourceColumn = ColumnNames.Interes
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.InteresMora)
        p.SourceColumn = ColumnNames.InteresMora
        p.SourceVersion = DataRowVersion.Current

        ' The last binding; any column added to the table needs a matching block here, a constant
        ' in ColumnNames and a property in Parameters.
        p = cmd.Parameters.Add(Parameters.ConfiguracionCredito)
        p.SourceColumn = ColumnNames.ConfiguracionCredito
        p.SourceVersion = DataRowVersion.Current


    End Sub	
#End Region	

End Class
