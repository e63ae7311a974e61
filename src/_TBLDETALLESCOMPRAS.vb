' Maps the TBLDETALLESCOMPRAS table onto a dOOdads entity base class, with typed and string-typed
' properties for its fourteen columns. Loading and saving go through stored procedures whose names
' share the proc_TBLDETALLESCOMPRAS prefix. Queries are built through the Where and Aggregate
' properties: each lazily creates a clause object whose per-column properties push WhereParameter
' or AggregateParameter objects into the entity's Query. The nested Parameters, ColumnNames,
' PropertyNames and StringPropertyNames classes hold the per-column SQL parameter shapes and name
' constants the rest of the file shares, so adding or renaming a column means editing every one of
' them.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads


''' <summary>
''' Declared MustInherit, so it cannot be created with New directly; a derived class supplies the
''' concrete entity and can override the Overridable members below. Clause objects built from this
''' entity are cached in the _whereClause and _aggregateClause fields and live until FlushData
''' discards them.
''' </summary>
Public MustInherit Class _TBLDETALLESCOMPRAS
    Inherits SqlClientEntity

    ''' <summary>
    ''' Both QuerySource and MappingName are set to the same table name, so dynamic queries and
    ''' column mapping address one table. A derived class that reads from a view instead would have
    ''' to change QuerySource here.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "TBLDETALLESCOMPRAS"
        Me.MappingName = "TBLDETALLESCOMPRAS"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Holds one cached WhereParameter per column plus a TearOff object that can create any number
    ''' of fresh ones. Both routes register the parameter on the owning entity's Query at the moment
    ''' it is created, not when it is later given a value.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Reading any property of this class builds a brand-new WhereParameter and adds it to the
        ''' query immediately, so every read adds one more condition. That makes it the route for
        ''' putting two conditions on one column, for example reading TearOff.VALOR twice to get one
        ''' parameter for a lower bound and another for an upper bound.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
	
            Public ReadOnly Property ID() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.ID, Parameters.ID, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property NUMERO() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property REFERENCIA() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property DESCRIPCION() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            ''' <summary>
            ''' VALOR, CANTIDAD, DESCUENTO and TARIFAIVA get Decimal-typed SqlParameters from the
            ''' Parameters class, so any value compared against them is sent as a decimal.
            ''' </summary>
            Public ReadOnly Property VALOR() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property CANTIDAD() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property DESCUENTO() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property TARIFAIVA() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            ''' <summary>
            ''' ANULADO and ENSAMBLADO are Int columns here, so conditions on them compare integers,
            ''' not booleans.
            ''' </summary>
            Public ReadOnly Property ANULADO() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property NUMEROPEDIDO() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.NUMEROPEDIDO, Parameters.NUMEROPEDIDO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property NUMEROENTRADA() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.NUMEROENTRADA, Parameters.NUMEROENTRADA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property CCOSTOS() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property

            Public ReadOnly Property ENSAMBLADO() As WhereParameter
                Get
                    Dim param As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(param)
                    Return param
                End Get
            End Property


            ''' <summary>
            ''' Set once by the constructor and never replaced; it is the only route from the
            ''' tear-off back to the entity whose Query receives the parameters.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' Cached access: the first read calls TearOff.ID, which creates the parameter and adds it
        ''' to the query, and later reads return that same object. Reading Where.ID three times
        ''' therefore adds one ID condition, not three.
        ''' </summary>
        Public ReadOnly Property ID() As WhereParameter 
            Get
                ' The Nothing check is what prevents duplicate registration; WhereClauseReset puts
                ' the field back to Nothing so the next read registers a new parameter.
                If _ID_W Is Nothing Then
                    _ID_W = TearOff.ID
                End If
                Return _ID_W
            End Get
        End Property

        Public ReadOnly Property NUMERO() As WhereParameter 
            Get
                If _NUMERO_W Is Nothing Then
                    _NUMERO_W = TearOff.NUMERO
                End If
                Return _NUMERO_W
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

        Public ReadOnly Property DESCRIPCION() As WhereParameter 
            Get
                If _DESCRIPCION_W Is Nothing Then
                    _DESCRIPCION_W = TearOff.DESCRIPCION
                End If
                Return _DESCRIPCION_W
            End Get
        End Property

        Public ReadOnly Property VALOR() As WhereParameter 
            Get
                If _VALOR_W Is Nothing Then
                    _VALOR_W = TearOff.VALOR
                End If
                Return _VALOR_W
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

        Public ReadOnly Property DESCUENTO() As WhereParameter 
            Get
                If _DESCUENTO_W Is Nothing Then
                    _DESCUENTO_W = TearOff.DESCUENTO
                End If
                Return _DESCUENTO_W
            End Get
        End Property

        Public ReadOnly Property TARIFAIVA() As WhereParameter 
            Get
                If _TARIFAIVA_W Is Nothing Then
                    _TARIFAIVA_W = TearOff.TARIFAIVA
                End If
                Return _TARIFAIVA_W
            End Get
        End Property

        Public ReadOnly Property ANULADO() As WhereParameter 
            Get
                If _ANULADO_W Is Nothing Then
                    _ANULADO_W = TearOff.ANULADO
                End If
                Return _ANULADO_W
            End Get
        End Property

        Public ReadOnly Property NUMEROPEDIDO() As WhereParameter 
            Get
                If _NUMEROPEDIDO_W Is Nothing Then
                    _NUMEROPEDIDO_W = TearOff.NUMEROPEDIDO
                End If
                Return _NUMEROPEDIDO_W
            End Get
        End Property

        Public ReadOnly Property NUMEROENTRADA() As WhereParameter 
            Get
                If _NUMEROENTRADA_W Is Nothing Then
                    _NUMEROENTRADA_W = TearOff.NUMEROENTRADA
                End If
                Return _NUMEROENTRADA_W
            End Get
        End Property

        Public ReadOnly Property CCOSTOS() As WhereParameter 
            Get
                If _CCOSTOS_W Is Nothing Then
                    _CCOSTOS_W = TearOff.CCOSTOS
                End If
                Return _CCOSTOS_W
            End Get
        End Property

        Public ReadOnly Property UNIDADMEDIDA() As WhereParameter 
            Get
                If _UNIDADMEDIDA_W Is Nothing Then
                    _UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
                End If
                Return _UNIDADMEDIDA_W
            End Get
        End Property

        Public ReadOnly Property ENSAMBLADO() As WhereParameter 
            Get
                If _ENSAMBLADO_W Is Nothing Then
                    _ENSAMBLADO_W = TearOff.ENSAMBLADO
                End If
                Return _ENSAMBLADO_W
            End Get
        End Property

	''' <summary>
	''' One cache slot per column, matching the fourteen properties above. Each stays Nothing until
	''' its property is first read and returns to Nothing on WhereClauseReset.
	''' </summary>
	Private _ID_W As WhereParameter = Nothing
	Private _NUMERO_W As WhereParameter = Nothing
	Private _REFERENCIA_W As WhereParameter = Nothing
	Private _DESCRIPCION_W As WhereParameter = Nothing
	Private _VALOR_W As WhereParameter = Nothing
	Private _CANTIDAD_W As WhereParameter = Nothing
	Private _DESCUENTO_W As WhereParameter = Nothing
	Private _TARIFAIVA_W As WhereParameter = Nothing
	Private _ANULADO_W As WhereParameter = Nothing
	Private _NUMEROPEDIDO_W As WhereParameter = Nothing
	Private _NUMEROENTRADA_W As WhereParameter = Nothing
	Private _CCOSTOS_W As WhereParameter = Nothing
	Private _UNIDADMEDIDA_W As WhereParameter = Nothing
	Private _ENSAMBLADO_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears every cached parameter and also empties the query's list of where parameters.
        ''' Both halves are needed: flushing alone would leave the caches returning parameters no
        ''' longer in the query, and clearing the caches alone would leave old conditions in the
        ''' query.
        ''' </summary>
        Public Sub WhereClauseReset()

        _ID_W = Nothing
        _NUMERO_W = Nothing
        _REFERENCIA_W = Nothing
        _DESCRIPCION_W = Nothing
        _VALOR_W = Nothing
        _CANTIDAD_W = Nothing
        _DESCUENTO_W = Nothing
        _TARIFAIVA_W = Nothing
        _ANULADO_W = Nothing
        _NUMEROPEDIDO_W = Nothing
        _NUMEROENTRADA_W = Nothing
        _CCOSTOS_W = Nothing
        _UNIDADMEDIDA_W = Nothing
        _ENSAMBLADO_W = Nothing
            ' Runs after the caches are cleared, so once the method returns no cached parameter
            ' refers to a condition the query has already dropped.
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
	''' <summary>
	''' The entity whose Query collects the parameters; the tear-off reaches it through the clause.
	''' </summary>
	Private _entity As BusinessEntity
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
				
        ''' <summary>
        ''' Created on first use and then reused, so all tear-off reads on one clause share one
        ''' TearOffWhereParameter tied to this clause and its entity.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter = Nothing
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
    ''' Mirrors WhereClause for aggregate columns: per-column cached AggregateParameters plus a
    ''' tear-off that creates a new one on every read. Each parameter is added to the entity's Query
    ''' through AddAggregateParameter as soon as it is created.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Every property read here creates and registers another AggregateParameter. That allows
        ''' two aggregates over the same column, such as a sum and a count of CANTIDAD, which the
        ''' cached properties of the outer class cannot give.
        ''' </summary>
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
	
		Public ReadOnly Property ID() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.ID, Parameters.ID)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property NUMERO() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property REFERENCIA() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property DESCRIPCION() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property VALOR() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property CANTIDAD() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property TARIFAIVA() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property ANULADO() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property NUMEROPEDIDO() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.NUMEROPEDIDO, Parameters.NUMEROPEDIDO)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property NUMEROENTRADA() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.NUMEROENTRADA, Parameters.NUMEROENTRADA)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As AggregateParameter
			Get
				Dim param As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
				Me._clause._entity.Query.AddAggregateParameter(param)
				Return param
			End Get
		End Property


			''' <summary>
			''' Points back to the owning AggregateClause, through which the tear-off reaches the
			''' entity's Query.
			''' </summary>
			Private _clause as AggregateClause
		End Class
#End Region	

		''' <summary>
		''' The first read registers one aggregate on ID through the tear-off and caches it; later
		''' reads return the same object without adding another. The field names reuse the _W suffix
		''' even though they hold AggregateParameters.
		''' </summary>
		Public ReadOnly Property ID() As AggregateParameter 
			Get
				If _ID_W Is Nothing Then
					_ID_W = TearOff.ID
				End If
				Return _ID_W
			End Get
		End Property

		Public ReadOnly Property NUMERO() As AggregateParameter 
			Get
				If _NUMERO_W Is Nothing Then
					_NUMERO_W = TearOff.NUMERO
				End If
				Return _NUMERO_W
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

		Public ReadOnly Property DESCRIPCION() As AggregateParameter 
			Get
				If _DESCRIPCION_W Is Nothing Then
					_DESCRIPCION_W = TearOff.DESCRIPCION
				End If
				Return _DESCRIPCION_W
			End Get
		End Property

		Public ReadOnly Property VALOR() As AggregateParameter 
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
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

		Public ReadOnly Property DESCUENTO() As AggregateParameter 
			Get
				If _DESCUENTO_W Is Nothing Then
					_DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return _DESCUENTO_W
			End Get
		End Property

		Public ReadOnly Property TARIFAIVA() As AggregateParameter 
			Get
				If _TARIFAIVA_W Is Nothing Then
					_TARIFAIVA_W = TearOff.TARIFAIVA
				End If
				Return _TARIFAIVA_W
			End Get
		End Property

		Public ReadOnly Property ANULADO() As AggregateParameter 
			Get
				If _ANULADO_W Is Nothing Then
					_ANULADO_W = TearOff.ANULADO
				End If
				Return _ANULADO_W
			End Get
		End Property

		Public ReadOnly Property NUMEROPEDIDO() As AggregateParameter 
			Get
				If _NUMEROPEDIDO_W Is Nothing Then
					_NUMEROPEDIDO_W = TearOff.NUMEROPEDIDO
				End If
				Return _NUMEROPEDIDO_W
			End Get
		End Property

		Public ReadOnly Property NUMEROENTRADA() As AggregateParameter 
			Get
				If _NUMEROENTRADA_W Is Nothing Then
					_NUMEROENTRADA_W = TearOff.NUMEROENTRADA
				End If
				Return _NUMEROENTRADA_W
			End Get
		End Property

		Public ReadOnly Property CCOSTOS() As AggregateParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
			End Get
		End Property

		Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter 
			Get
				If _UNIDADMEDIDA_W Is Nothing Then
					_UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
				End If
				Return _UNIDADMEDIDA_W
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As AggregateParameter 
			Get
				If _ENSAMBLADO_W Is Nothing Then
					_ENSAMBLADO_W = TearOff.ENSAMBLADO
				End If
				Return _ENSAMBLADO_W
			End Get
		End Property

	''' <summary>
	''' Fourteen cache slots, one per column, cleared together by AggregateClauseReset.
	''' </summary>
	Private _ID_W As AggregateParameter = Nothing
	Private _NUMERO_W As AggregateParameter = Nothing
	Private _REFERENCIA_W As AggregateParameter = Nothing
	Private _DESCRIPCION_W As AggregateParameter = Nothing
	Private _VALOR_W As AggregateParameter = Nothing
	Private _CANTIDAD_W As AggregateParameter = Nothing
	Private _DESCUENTO_W As AggregateParameter = Nothing
	Private _TARIFAIVA_W As AggregateParameter = Nothing
	Private _ANULADO_W As AggregateParameter = Nothing
	Private _NUMEROPEDIDO_W As AggregateParameter = Nothing
	Private _NUMEROENTRADA_W As AggregateParameter = Nothing
	Private _CCOSTOS_W As AggregateParameter = Nothing
	Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
	Private _ENSAMBLADO_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears all cached aggregate parameters and empties the query's aggregate list, so the
        ''' next property read starts a fresh aggregate; either step alone would leave the cache and
        ''' the query out of step.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _ID_W = Nothing
        _NUMERO_W = Nothing
        _REFERENCIA_W = Nothing
        _DESCRIPCION_W = Nothing
        _VALOR_W = Nothing
        _CANTIDAD_W = Nothing
        _DESCUENTO_W = Nothing
        _TARIFAIVA_W = Nothing
        _ANULADO_W = Nothing
        _NUMEROPEDIDO_W = Nothing
        _NUMEROENTRADA_W = Nothing
        _CCOSTOS_W = Nothing
        _UNIDADMEDIDA_W = Nothing
        _ENSAMBLADO_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
	''' <summary>
	''' Set only by the constructor; the aggregate tear-off reaches the Query through this field.
	''' </summary>
	Private _entity As BusinessEntity

            Public Sub New(ByVal entity As BusinessEntity)
                Me._entity = entity
            End Sub
						
            ''' <summary>
            ''' Built lazily on first use, so one TearOffAggregateParameter serves every tear-off
            ''' read on this clause.
            ''' </summary>
            Private _tearOff As TearOffAggregateParameter = Nothing
            Public ReadOnly Property TearOff As TearOffAggregateParameter
                Get
                    if _tearOff is Nothing then
                        _tearOff = new TearOffAggregateParameter(Me)
                    end if
                    return _tearOff
                End Get
            End Property

    End Class

#End Region	
	
    ''' <summary>
    ''' Only forwards to the base AddNew; because it is declared Overrides, a derived entity can
    ''' override it again to set column defaults on new rows.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub
	
    ''' <summary>
    ''' Drops both clause objects before the base class flushes its data, so the next read of Where
    ''' or Aggregate builds a new clause with empty caches instead of handing back parameters cached
    ''' for an earlier query.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing		
        ' The base call comes last, after this class has released its own clause references.
        MyBase.FlushData()
    End Sub
	
		
    ''' <summary>
    ''' Loads every row through the LoadAll stored procedure and returns the Boolean that
    ''' LoadFromSql reports.
    ''' </summary>
    Public Function LoadAll() As Boolean
	
        ' No parameters are passed, so the procedure receives nothing from this call.
        Dim params As ListDictionary = Nothing
        
        
        ' The procedure name is built from the entity's SchemaStoredProcedure prefix followed by
        ' the fixed name, with the whole string wrapped in square brackets.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESCOMPRASLoadAll]", params, CommandType.StoredProcedure)
		
    End Function
	
 
    ''' <summary>
    ''' Loads the row or rows matching one ID through the LoadByPrimaryKey procedure; Overridable,
    ''' so a derived class can replace the lookup.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal ID As System.Int32) As Boolean

        Dim params As ListDictionary = New ListDictionary()
        ' The ListDictionary key is a fresh @ID SqlParameter and the value is the ID argument;
        ' LoadFromSql receives these pairs together with the procedure name.
        params.Add(_TBLDETALLESCOMPRAS.Parameters.ID, ID)
		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESCOMPRASLoadByPrimaryKey]", params, CommandType.StoredProcedure)

    End Function

    
 
    ''' <summary>
    ''' Typed accessors read and write the current row through the base Get/Set helpers, keyed by
    ''' the column-name constant. Unlike the s_ properties below, they do not check IsColumnNull
    ''' first.
    ''' </summary>
    Public Overridable Property ID As System.Int32
        Get
            Return MyBase.GetInteger(ColumnNames.ID)
        End Get
        Set
	        MyBase.SetInteger(ColumnNames.ID, Value)
        End Set
    End Property

    Public Overridable Property NUMERO As System.Int32
        Get
            Return MyBase.GetInteger(ColumnNames.NUMERO)
        End Get
        Set
	        MyBase.SetInteger(ColumnNames.NUMERO, Value)
        End Set
    End Property

    ''' <summary>
    ''' REFERENCIA is stored as a string column; its SqlParameter is VarChar with size 20.
    ''' </summary>
    Public Overridable Property REFERENCIA As System.String
        Get
            Return MyBase.GetString(ColumnNames.REFERENCIA)
        End Get
        Set
	        MyBase.SetString(ColumnNames.REFERENCIA, Value)
        End Set
    End Property

    Public Overridable Property DESCRIPCION As System.String
        Get
            Return MyBase.GetString(ColumnNames.DESCRIPCION)
        End Get
        Set
	        MyBase.SetString(ColumnNames.DESCRIPCION, Value)
        End Set
    End Property

    ''' <summary>
    ''' VALOR, CANTIDAD, DESCUENTO and TARIFAIVA are all exposed as Decimal and sent as
    ''' SqlDbType.Decimal without explicit precision or scale in this file.
    ''' </summary>
    Public Overridable Property VALOR As System.Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.VALOR)
        End Get
        Set
	        MyBase.SetDecimal(ColumnNames.VALOR, Value)
        End Set
    End Property

    Public Overridable Property CANTIDAD As System.Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.CANTIDAD)
        End Get
        Set
	        MyBase.SetDecimal(ColumnNames.CANTIDAD, Value)
        End Set
    End Property

    Public Overridable Property DESCUENTO As System.Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.DESCUENTO)
        End Get
        Set
	        MyBase.SetDecimal(ColumnNames.DESCUENTO, Value)
        End Set
    End Property

    Public Overridable Property TARIFAIVA As System.Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.TARIFAIVA)
        End Get
        Set
	        MyBase.SetDecimal(ColumnNames.TARIFAIVA, Value)
        End Set
    End Property

    ''' <summary>
    ''' ANULADO is exposed as Int32, not Boolean, so callers store and compare numbers here.
    ''' </summary>
    Public Overridable Property ANULADO As System.Int32
        Get
            Return MyBase.GetInteger(ColumnNames.ANULADO)
        End Get
        Set
	        MyBase.SetInteger(ColumnNames.ANULADO, Value)
        End Set
    End Property

    ''' <summary>
    ''' NUMEROPEDIDO is a string column; its parameter is VarChar with size 12, the same as
    ''' NUMEROENTRADA.
    ''' </summary>
    Public Overridable Property NUMEROPEDIDO As System.String
        Get
            Return MyBase.GetString(ColumnNames.NUMEROPEDIDO)
        End Get
        Set
	        MyBase.SetString(ColumnNames.NUMEROPEDIDO, Value)
        End Set
    End Property

    Public Overridable Property NUMEROENTRADA As System.String
        Get
            Return MyBase.GetString(ColumnNames.NUMEROENTRADA)
        End Get
        Set
	        MyBase.SetString(ColumnNames.NUMEROENTRADA, Value)
        End Set
    End Property

    Public Overridable Property CCOSTOS As System.String
        Get
            Return MyBase.GetString(ColumnNames.CCOSTOS)
        End Get
        Set
	        MyBase.SetString(ColumnNames.CCOSTOS, Value)
        End Set
    End Property

    Public Overridable Property UNIDADMEDIDA As System.String
        Get
            Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
        End Get
        Set
	        MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
        End Set
    End Property

    ''' <summary>
    ''' ENSAMBLADO, like ANULADO, is exposed as Int32.
    ''' </summary>
    Public Overridable Property ENSAMBLADO As System.Int32
        Get
            Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
        End Get
        Set
	        MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
        End Set
    End Property


#Region "String Properties"

    ''' <summary>
    ''' String view of ID for binding to text fields: a null column reads as String.Empty, otherwise
    ''' the integer is formatted by GetIntegerAsString.
    ''' </summary>
    Public Overridable Property s_ID As System.String
        Get
            ' Checking IsColumnNull first keeps GetIntegerAsString from being called for a null
            ' column, so null and empty text map onto each other.
            If Me.IsColumnNull(ColumnNames.ID) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.ID)
            End If
        End Get
        Set
	        ' VB's string = operator treats Nothing as equal to String.Empty, so assigning either
	        ' "" or Nothing makes the column null. For example, s_ID = "" followed by a read of
	        ' s_ID gives "" again.
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.ID)
	        Else
	            ' Any non-empty text goes to SetIntegerAsString, and its result is written back
	            ' through the typed ID property.
	            Me.ID = MyBase.SetIntegerAsString(ColumnNames.ID, Value)
	        End If			
        End Set

    End Property

    Public Overridable Property s_NUMERO As System.String
        Get
            If Me.IsColumnNull(ColumnNames.NUMERO) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.NUMERO)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.NUMERO)
	        Else
	            Me.NUMERO = MyBase.SetIntegerAsString(ColumnNames.NUMERO, Value)
	        End If			
        End Set

    End Property

    ''' <summary>
    ''' String columns follow the same convention: "" means null. A REFERENCIA that really holds an
    ''' empty string therefore reads back from here the same as a null one.
    ''' </summary>
    Public Overridable Property s_REFERENCIA As System.String
        Get
            If Me.IsColumnNull(ColumnNames.REFERENCIA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.REFERENCIA)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.REFERENCIA)
	        Else
	            Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, Value)
	        End If			
        End Set

    End Property

    Public Overridable Property s_DESCRIPCION As System.String
        Get
            If Me.IsColumnNull(ColumnNames.DESCRIPCION) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.DESCRIPCION)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.DESCRIPCION)
	        Else
	            Me.DESCRIPCION = MyBase.SetStringAsString(ColumnNames.DESCRIPCION, Value)
	        End If			
        End Set

    End Property

    ''' <summary>
    ''' For the decimal columns, a non-empty value is parsed through SetDecimalAsString; an empty
    ''' value clears VALOR to null, not to zero.
    ''' </summary>
    Public Overridable Property s_VALOR As System.String
        Get
            If Me.IsColumnNull(ColumnNames.VALOR) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.VALOR)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.VALOR)
	        Else
	            Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
	        End If			
        End Set

    End Property

    Public Overridable Property s_CANTIDAD As System.String
        Get
            If Me.IsColumnNull(ColumnNames.CANTIDAD) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.CANTIDAD)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.CANTIDAD)
	        Else
	            Me.CANTIDAD = MyBase.SetDecimalAsString(ColumnNames.CANTIDAD, Value)
	        End If			
        End Set

    End Property

    Public Overridable Property s_DESCUENTO As System.String
        Get
            If Me.IsColumnNull(ColumnNames.DESCUENTO) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.DESCUENTO)
	        Else
	            Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
	        End If			
        End Set

    End Property

    Public Overridable Property s_TARIFAIVA As System.String
        Get
            If Me.IsColumnNull(ColumnNames.TARIFAIVA) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.TARIFAIVA)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.TARIFAIVA)
	        Else
	            Me.TARIFAIVA = MyBase.SetDecimalAsString(ColumnNames.TARIFAIVA, Value)
	        End If			
        End Set

    End Property

    ''' <summary>
    ''' ANULADO uses the integer converters, so the text given here must be integer text, not a word
    ''' like "true".
    ''' </summary>
    Public Overridable Property s_ANULADO As System.String
        Get
            If Me.IsColumnNull(ColumnNames.ANULADO) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.ANULADO)
	        Else
	            Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
	        End If			
        End Set

    End Property

    Public Overridable Property s_NUMEROPEDIDO As System.String
        Get
            If Me.IsColumnNull(ColumnNames.NUMEROPEDIDO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.NUMEROPEDIDO)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.NUMEROPEDIDO)
	        Else
	            Me.NUMEROPEDIDO = MyBase.SetStringAsString(ColumnNames.NUMEROPEDIDO, Value)
	        End If			
        End Set

    End Property

    Public Overridable Property s_NUMEROENTRADA As System.String
        Get
            If Me.IsColumnNull(ColumnNames.NUMEROENTRADA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.NUMEROENTRADA)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.NUMEROENTRADA)
	        Else
	            Me.NUMEROENTRADA = MyBase.SetStringAsString(ColumnNames.NUMEROENTRADA, Value)
	        End If			
        End Set

    End Property

    Public Overridable Property s_CCOSTOS As System.String
        Get
            If Me.IsColumnNull(ColumnNames.CCOSTOS) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CCOSTOS)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.CCOSTOS)
	        Else
	            Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
	        End If			
        End Set

    End Property

    Public Overridable Property s_UNIDADMEDIDA As System.String
        Get
            If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.UNIDADMEDIDA)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
	        Else
	            Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
	        End If			
        End Set

    End Property

    Public Overridable Property s_ENSAMBLADO As System.String
        Get
            If Me.IsColumnNull(ColumnNames.ENSAMBLADO) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.ENSAMBLADO)
            End If
        End Get
        Set
	        if String.Empty = Value Then
	            Me.SetColumnNull(ColumnNames.ENSAMBLADO)
	        Else
	            Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
	        End If			
        End Set

    End Property


#End Region  
	
#Region "Where Clause"
    ''' <summary>
    ''' Dim at class level declares a Private field; it holds the WhereClause built lazily by the
    ''' Where property and is reset by FlushData.
    ''' </summary>
    Dim _whereClause As WhereClause = Nothing
    ''' <summary>
    ''' Returns the same WhereClause on every read until FlushData clears it, so conditions set
    ''' through Where keep accumulating across reads.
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
    ''' Private field holding the lazily built AggregateClause; FlushData sets it back to Nothing.
    ''' </summary>
    Dim _aggregateClause As AggregateClause = Nothing
    ''' <summary>
    ''' Same lazy pattern as Where: one AggregateClause per entity until FlushData discards it.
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

	

    ''' <summary>
    ''' Builds the command the base class uses to insert new rows: the Insert stored procedure with
    ''' all fourteen columns bound as parameters.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
	    Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESCOMPRASInsert]" 
        
        ' Adds every column parameter with SourceColumn mapping, so the adapter fills each one
        ' from the row being inserted.
        CreateParameters(cmd)
		
        Dim p As SqlParameter
        ' Looks up the parameter just added by its name, "@ID", taken from a fresh SqlParameter;
        ' the name must match the one CreateParameters used or the lookup fails.
        p = cmd.Parameters(Parameters.ID.ParameterName)
        ' Making @ID an output parameter lets the ID the procedure produces flow back to the row's
        ' ID column through the SourceColumn mapping; the remaining thirteen parameters stay
        ' input-only.
        p.Direction = ParameterDirection.Output 
        
        
        Return cmd
    End Function
	
    ''' <summary>
    ''' Same fourteen parameters as the insert, all left as input, so the Update procedure receives
    ''' the row's current ID along with every other column.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
	    Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESCOMPRASUpdate]" 
        
        CreateParameters(cmd)
    
        
        Return cmd
    End Function
	
    Protected Overrides Function GetDeleteCommand() As IDbCommand
	    Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESCOMPRASDelete]"
        Dim p As SqlParameter
        ' Parameters.ID returns a new SqlParameter each time, so adding it here does not clash
        ' with parameters held by other commands.
        p = cmd.Parameters.Add(Parameters.ID)
        p.SourceColumn = ColumnNames.ID
        p.SourceVersion = DataRowVersion.Current

        Return cmd
    End Function	
	
    ''' <summary>
    ''' Adds all fourteen column parameters to a command, each mapped to its column and to the row's
    ''' Current version. Shared by the insert and update commands, so a column added to the table
    ''' must be added here too.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
        Dim p As SqlParameter
        ' Each Parameters property call yields a new SqlParameter; ADO.NET does not let one
        ' SqlParameter belong to two parameter collections, so reusing a single instance would
        ' fail.
        p = cmd.Parameters.Add(Parameters.ID)
        p.SourceColumn = ColumnNames.ID
        ' DataRowVersion.Current makes the adapter send the row's edited values, not the values
        ' originally loaded.
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NUMERO)
        p.SourceColumn = ColumnNames.NUMERO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.REFERENCIA)
        p.SourceColumn = ColumnNames.REFERENCIA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DESCRIPCION)
        p.SourceColumn = ColumnNames.DESCRIPCION
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.VALOR)
        p.SourceColumn = ColumnNames.VALOR
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CANTIDAD)
        p.SourceColumn = ColumnNames.CANTIDAD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DESCUENTO)
        p.SourceColumn = ColumnNames.DESCUENTO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TARIFAIVA)
        p.SourceColumn = ColumnNames.TARIFAIVA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ANULADO)
        p.SourceColumn = ColumnNames.ANULADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NUMEROPEDIDO)
        p.SourceColumn = ColumnNames.NUMEROPEDIDO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NUMEROENTRADA)
        p.SourceColumn = ColumnNames.NUMEROENTRADA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CCOSTOS)
        p.SourceColumn = ColumnNames.CCOSTOS
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
        p.SourceColumn = ColumnNames.UNIDADMEDIDA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
        p.SourceColumn = ColumnNames.ENSAMBLADO
        p.SourceVersion = DataRowVersion.Current


    End Sub	
	
	
    ''' <summary>
    ''' Factory for the SQL parameter of each column: every property returns a new SqlParameter,
    ''' never a shared one. The where and aggregate clauses, the load methods and the command
    ''' builders all take their parameters from here, so names, types and sizes change in one place.
    ''' </summary>
    Protected class Parameters 
		
        Public Shared ReadOnly Property ID As SqlParameter
            Get
                ' Size 0 is passed for Int and Decimal parameters, where the size argument is not
                ' what limits the value.
                Return New SqlParameter("@ID", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property NUMERO As SqlParameter
            Get
                Return New SqlParameter("@NUMERO", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property REFERENCIA As SqlParameter
            Get
                ' VarChar size 20 bounds the text sent for REFERENCIA.
                Return New SqlParameter("@REFERENCIA", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property DESCRIPCION As SqlParameter
            Get
                ' DESCRIPCION is the widest text parameter here, at VarChar size 40.
                Return New SqlParameter("@DESCRIPCION", SqlDbType.VarChar, 40)
            End Get
        End Property

        Public Shared ReadOnly Property VALOR As SqlParameter
            Get
                Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property CANTIDAD As SqlParameter
            Get
                Return New SqlParameter("@CANTIDAD", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property DESCUENTO As SqlParameter
            Get
                Return New SqlParameter("@DESCUENTO", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property TARIFAIVA As SqlParameter
            Get
                Return New SqlParameter("@TARIFAIVA", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property ANULADO As SqlParameter
            Get
                Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property NUMEROPEDIDO As SqlParameter
            Get
                Return New SqlParameter("@NUMEROPEDIDO", SqlDbType.VarChar, 12)
            End Get
        End Property

        Public Shared ReadOnly Property NUMEROENTRADA As SqlParameter
            Get
                Return New SqlParameter("@NUMEROENTRADA", SqlDbType.VarChar, 12)
            End Get
        End Property

        Public Shared ReadOnly Property CCOSTOS As SqlParameter
            Get
                Return New SqlParameter("@CCOSTOS", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
            Get
                ' UNIDADMEDIDA is sent as VarChar with size 15.
                Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.VarChar, 15)
            End Get
        End Property

        Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
            Get
                Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
            End Get
        End Property


    End Class

    ''' <summary>
    ''' Database column names as constants, used as keys for row access, SourceColumn mapping and
    ''' clause parameters. Here each constant's value matches its identifier.
    ''' </summary>
    Public class ColumnNames
	
        Public Const ID As String = "ID"
        Public Const NUMERO As String = "NUMERO"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const VALOR As String = "VALOR"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const DESCUENTO As String = "DESCUENTO"
        Public Const TARIFAIVA As String = "TARIFAIVA"
        Public Const ANULADO As String = "ANULADO"
        Public Const NUMEROPEDIDO As String = "NUMEROPEDIDO"
        Public Const NUMEROENTRADA As String = "NUMEROENTRADA"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"


        ''' <summary>
        ''' Lazily filled column-to-property map, shared by all instances and separate from the
        ''' table held by PropertyNames.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing
		
        ''' <summary>
        ''' Translates a column name to its property name through the shared Hashtable, building the
        ''' table on the first call.
        ''' </summary>
        Public Shared Function ToPropertyName(ByVal columnName As String) As String

            ' The table is filled only once; later calls go straight to the lookup.
            If ht Is Nothing Then
				
                ht = new Hashtable
				
                ht(ID) = _TBLDETALLESCOMPRAS.PropertyNames.ID
                ht(NUMERO) = _TBLDETALLESCOMPRAS.PropertyNames.NUMERO
                ht(REFERENCIA) = _TBLDETALLESCOMPRAS.PropertyNames.REFERENCIA
                ht(DESCRIPCION) = _TBLDETALLESCOMPRAS.PropertyNames.DESCRIPCION
                ht(VALOR) = _TBLDETALLESCOMPRAS.PropertyNames.VALOR
                ht(CANTIDAD) = _TBLDETALLESCOMPRAS.PropertyNames.CANTIDAD
                ht(DESCUENTO) = _TBLDETALLESCOMPRAS.PropertyNames.DESCUENTO
                ht(TARIFAIVA) = _TBLDETALLESCOMPRAS.PropertyNames.TARIFAIVA
                ht(ANULADO) = _TBLDETALLESCOMPRAS.PropertyNames.ANULADO
                ht(NUMEROPEDIDO) = _TBLDETALLESCOMPRAS.PropertyNames.NUMEROPEDIDO
                ht(NUMEROENTRADA) = _TBLDETALLESCOMPRAS.PropertyNames.NUMEROENTRADA
                ht(CCOSTOS) = _TBLDETALLESCOMPRAS.PropertyNames.CCOSTOS
                ht(UNIDADMEDIDA) = _TBLDETALLESCOMPRAS.PropertyNames.UNIDADMEDIDA
                ht(ENSAMBLADO) = _TBLDETALLESCOMPRAS.PropertyNames.ENSAMBLADO

			
            End If
            
            ' Hashtable keys compare case-sensitively by default, so ToPropertyName("VALOR")
            ' returns "VALOR" while ToPropertyName("valor") finds no entry and returns Nothing;
            ' the caller gets Nothing, not an exception, for an unknown name.
            Return CType(ht(columnName), String)
            	
        End Function
		
		
    End Class
	
    ''' <summary>
    ''' Property-name constants paired with ColumnNames; ToColumnName maps in the opposite direction
    ''' to ToPropertyName.
    ''' </summary>
    Public class PropertyNames
	
        Public Const ID As String = "ID"
        Public Const NUMERO As String = "NUMERO"
        Public Const REFERENCIA As String = "REFERENCIA"
        Public Const DESCRIPCION As String = "DESCRIPCION"
        Public Const VALOR As String = "VALOR"
        Public Const CANTIDAD As String = "CANTIDAD"
        Public Const DESCUENTO As String = "DESCUENTO"
        Public Const TARIFAIVA As String = "TARIFAIVA"
        Public Const ANULADO As String = "ANULADO"
        Public Const NUMEROPEDIDO As String = "NUMEROPEDIDO"
        Public Const NUMEROENTRADA As String = "NUMEROENTRADA"
        Public Const CCOSTOS As String = "CCOSTOS"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"

        Shared Private ht As Hashtable = Nothing
		
        ''' <summary>
        ''' Builds its own shared Hashtable on first use, mapping each property name to its column
        ''' constant, and then looks up the given name.
        ''' </summary>
        Public Shared Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then
				
                ht = new Hashtable
				
                ht(ID) = _TBLDETALLESCOMPRAS.ColumnNames.ID
                ht(NUMERO) = _TBLDETALLESCOMPRAS.ColumnNames.NUMERO
                ht(REFERENCIA) = _TBLDETALLESCOMPRAS.ColumnNames.REFERENCIA
                ht(DESCRIPCION) = _TBLDETALLESCOMPRAS.ColumnNames.DESCRIPCION
                ht(VALOR) = _TBLDETALLESCOMPRAS.ColumnNames.VALOR
                ht(CANTIDAD) = _TBLDETALLESCOMPRAS.ColumnNames.CANTIDAD
                ht(DESCUENTO) = _TBLDETALLESCOMPRAS.ColumnNames.DESCUENTO
                ht(TARIFAIVA) = _TBLDETALLESCOMPRAS.ColumnNames.TARIFAIVA
                ht(ANULADO) = _TBLDETALLESCOMPRAS.ColumnNames.ANULADO
                ht(NUMEROPEDIDO) = _TBLDETALLESCOMPRAS.ColumnNames.NUMEROPEDIDO
                ht(NUMEROENTRADA) = _TBLDETALLESCOMPRAS.ColumnNames.NUMEROENTRADA
                ht(CCOSTOS) = _TBLDETALLESCOMPRAS.ColumnNames.CCOSTOS
                ht(UNIDADMEDIDA) = _TBLDETALLESCOMPRAS.ColumnNames.UNIDADMEDIDA
                ht(ENSAMBLADO) = _TBLDETALLESCOMPRAS.ColumnNames.ENSAMBLADO

			
            End If
            
            ' As in ToPropertyName, a name that is missing or differs in case returns Nothing.
            Return CType(ht(propertyName), String)
            	
        End Function
		
		
    End Class
	
    ''' <summary>
    ''' Names of the s_ string properties, each the matching property name with an "s_" prefix, for
    ''' code that binds to the text form of a column by name.
    ''' </summary>
    Public class StringPropertyNames
	
        Public Const ID As String = "s_ID"
        Public Const NUMERO As String = "s_NUMERO"
        Public Const REFERENCIA As String = "s_REFERENCIA"
        Public Const DESCRIPCION As String = "s_DESCRIPCION"
        Public Const VALOR As String = "s_VALOR"
        Public Const CANTIDAD As String = "s_CANTIDAD"
        Public Const DESCUENTO As String = "s_DESCUENTO"
        Public Const TARIFAIVA As String = "s_TARIFAIVA"
        Public Const ANULADO As String = "s_ANULADO"
        Public Const NUMEROPEDIDO As String = "s_NUMEROPEDIDO"
        Public Const NUMEROENTRADA As String = "s_NUMEROENTRADA"
        Public Const CCOSTOS As String = "s_CCOSTOS"
        Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
        Public Const ENSAMBLADO As String = "s_ENSAMBLADO"

    End Class
	
End Class
		
