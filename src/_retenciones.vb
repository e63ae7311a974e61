' Maps rows of the retenciones table onto a SqlClientEntity and exposes each of its fourteen
' columns twice, once as a typed property and once as a string property. Reads go through LoadAll
' or LoadByPrimaryKey, which pass a stored procedure name and a parameter dictionary to the base
' class's LoadFromSql. Writes come back through the GetInsertCommand, GetUpdateCommand and
' GetDeleteCommand overrides, whose SqlParameters are bound to DataTable columns by name. The
' Where and Aggregate clauses queue parameter objects on the entity's Query, and FlushData drops
' them. The nested ColumnNames, PropertyNames, StringPropertyNames and Parameters classes hold the
' names and parameter shapes that all these paths share, so renaming a column means changing each
' of them.
Imports System.Data.SqlClient
Imports System.Collections.Specialized


Imports MyGeneration.dOOdads


''' <summary>
''' Declared MustInherit, so callers use a subclass. Almost every member here is Overridable, which
''' lets that subclass change loading or per-column access while keeping the shared column, property
''' and parameter names below.
''' </summary>
Public MustInherit Class _retenciones
    Inherits SqlClientEntity
    ''' <summary>
    ''' Runs before any load or query, so the base class already knows which table this entity
    ''' stands for when LoadAll, LoadByPrimaryKey or the dynamic Query is first used.
    ''' </summary>
    Public Sub New()
        ' QuerySource and MappingName both name the same table. If the table is renamed, both
        ' strings must change together with every proc_retenciones procedure name in this class.
        Me.QuerySource = "retenciones"
        Me.MappingName = "retenciones"
    End Sub
    ''' <summary>
    ''' Only forwards to MyBase.AddNew and sets no column values, so a new row holds whatever the
    ''' base class gives it. Callers or an overriding subclass must fill the fourteen columns before
    ''' saving.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
        
    End Sub
		
    ''' <summary>
    ''' Resets the cached clause objects before the base flush. Otherwise a later Where or Aggregate
    ''' read would return objects whose cached parameters belong to the query state that was just
    ''' flushed.
    ''' </summary>
    Public Overrides Sub FlushData()
        ' Setting the field to Nothing makes the Where property build a new WhereClause on its
        ' next read. The new clause has empty caches and no link to earlier conditions.
        Me._whereClause = nothing
        Me._aggregateClause = nothing		
        ' The base flush runs last, after both clause fields are cleared, so nothing in this class
        ' still points at the old clauses when the base class discards its data.
        MyBase.FlushData()
    End Sub
		
	
    ''' <summary>
    ''' Loads every row through the LoadAll stored procedure. The Boolean result comes directly from
    ''' the base LoadFromSql; this method adds no filtering or checks of its own.
    ''' </summary>
    Public Function LoadAll() As Boolean
	
        ' The procedure takes no arguments, so the dictionary is passed as Nothing rather than as
        ' an empty ListDictionary.
        Dim parameters As ListDictionary = Nothing	
	
        ' The schema prefix from SchemaStoredProcedure is joined onto the procedure name inside
        ' the square brackets. The whole bracketed text is the command text for a stored procedure
        ' call.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_retencionesLoadAll]", parameters, CommandType.StoredProcedure)
		
    End Function
	
    ''' <summary>
    ''' Loads the single row whose key column retencion equals the argument. The result is whatever
    ''' LoadFromSql reports. Overridable, so a subclass can change how the key is passed.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal Retencion As String) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        ' The dictionary key is a new SqlParameter named @Retencion, declared as Char with size 2,
        ' and the value is the caller's string. Keys are therefore expected to fit two characters.
        parameters.Add(_retenciones.Parameters.Retencion, Retencion)

        ' The call follows LoadAll's pattern. Only the procedure name and the one-entry dictionary
        ' differ.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_retencionesLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function

#Region "Where Clause"
    ''' <summary>
    ''' Holds one cached WhereParameter for each of the fourteen columns, all on behalf of the
    ''' entity given to the constructor. Each lazy property registers its column's condition on that
    ''' entity's Query the first time it is read.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is kept as a BusinessEntity, and the clause uses it only to reach
        ''' entity.Query. It is shared by this clause and its TearOff object.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' The TearOffWhereParameter is built once per clause and reused. Its properties are not
        ''' cached, so unlike the properties of this class, every read of them registers another
        ''' condition.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffWhereParameter
            Get
                ' Lazy creation means a clause that never uses TearOff never allocates one.
                ' WhereClauseReset leaves this object in place because it holds no conditions of
                ' its own.
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffWhereParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

#Region "TearOff's"
        ''' <summary>
        ''' Each property builds a new equality WhereParameter from a column name and a new
        ''' SqlParameter, adds it to the entity's Query, and returns it. Reading TearOff.Base twice
        ''' queues two separate conditions on base, whereas reading Where.Base twice queues one.
        ''' </summary>
        Public class TearOffWhereParameter

            ''' <summary>
            ''' Keeps the owning clause, not the entity, and reaches the entity through the clause's
            ''' private _entity field. A nested class may read the private members of the class that
            ''' contains it.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
		
            ''' <summary>
            ''' Condition on the key column retencion. The parameter it carries is declared as Char
            ''' of size 2, like the one LoadByPrimaryKey uses.
            ''' </summary>
            Public ReadOnly Property Retencion() As WhereParameter
                Get
                    ' ColumnNames gives the column that the condition tests, and Parameters
                    ' supplies a new SqlParameter with the matching name and SQL type.
                    ' Operand.Equal is the operand the parameter is created with.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Retencion, Parameters.Retencion, WhereParameter.Operand.Equal)
                    ' The condition is registered on the Query before it is returned, so it is
                    ' queued even when the caller discards the returned object.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on porcentaje. The parameter is declared as Decimal, matching the
            ''' Porcentaje property's type.
            ''' </summary>
            Public ReadOnly Property Porcentaje() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Porcentaje, Parameters.Porcentaje, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Base() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Base, Parameters.Base, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on cuentacompras. The parameter is declared as VarChar of size 20, like
            ''' the other cuenta columns.
            ''' </summary>
            Public ReadOnly Property Cuentacompras() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacompras, Parameters.Cuentacompras, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on detallecompras. The parameter is declared as VarChar of size 30, like
            ''' the other detalle columns.
            ''' </summary>
            Public ReadOnly Property Detallecompras() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Detallecompras, Parameters.Detallecompras, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cuentaventas() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentaventas, Parameters.Cuentaventas, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Detalleventas() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Detalleventas, Parameters.Detalleventas, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Anticipoiva() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Anticipoiva, Parameters.Anticipoiva, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on porcentaje_SIMPLIFI. The column name keeps its mixed case exactly as
            ''' written in ColumnNames.
            ''' </summary>
            Public ReadOnly Property Porcentaje_SIMPLIFI() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Porcentaje_SIMPLIFI, Parameters.Porcentaje_SIMPLIFI, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cuenta_compras_SIMPLIFI() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuenta_compras_SIMPLIFI, Parameters.Cuenta_compras_SIMPLIFI, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cuenta_autoreteIVA_SIMPLIFI() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuenta_autoreteIVA_SIMPLIFI, Parameters.Cuenta_autoreteIVA_SIMPLIFI, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cuenta_autoreteFuente_Autorete() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuenta_autoreteFuente_Autorete, Parameters.Cuenta_autoreteFuente_Autorete, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Detalle_autoreteFuente_Autoret() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Detalle_autoreteFuente_Autoret, Parameters.Detalle_autoreteFuente_Autoret, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the column whose name is written fully in upper case,
            ''' CUENTA_ANTICIPOIVA. It is a separate column from anticipoiva, whose condition is
            ''' built above, and its parameter is VarChar rather than Decimal.
            ''' </summary>
            Public ReadOnly Property CUENTA_ANTICIPOIVA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTA_ANTICIPOIVA, Parameters.CUENTA_ANTICIPOIVA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back reference to the owning clause. It is set once in the constructor and read only
            ''' to reach the clause's entity.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read calls TearOff.Retencion, which registers a condition. Later reads return
        ''' the cached object and add nothing, so reading Where.Retencion three times leaves exactly
        ''' one retencion condition on the Query.
        ''' </summary>
        Public ReadOnly Property Retencion() As WhereParameter 
            Get
                ' A Nothing cache means no condition has been registered through this property
                ' since the clause was created or last reset.
                If _Retencion_W Is Nothing Then
                    _Retencion_W = TearOff.Retencion
                End If
                Return _Retencion_W
            End Get
        End Property

        ''' <summary>
        ''' Same caching pattern as Retencion. The first read adds one porcentaje condition, and
        ''' every later read returns that same WhereParameter.
        ''' </summary>
        Public ReadOnly Property Porcentaje() As WhereParameter 
            Get
                If _Porcentaje_W Is Nothing Then
                    _Porcentaje_W = TearOff.Porcentaje
                End If
                Return _Porcentaje_W
            End Get
        End Property

        Public ReadOnly Property Base() As WhereParameter 
            Get
                If _Base_W Is Nothing Then
                    _Base_W = TearOff.Base
                End If
                Return _Base_W
            End Get
        End Property

        Public ReadOnly Property Cuentacompras() As WhereParameter 
            Get
                If _Cuentacompras_W Is Nothing Then
                    _Cuentacompras_W = TearOff.Cuentacompras
                End If
                Return _Cuentacompras_W
            End Get
        End Property

        Public ReadOnly Property Detallecompras() As WhereParameter 
            Get
                If _Detallecompras_W Is Nothing Then
                    _Detallecompras_W = TearOff.Detallecompras
                End If
                Return _Detallecompras_W
            End Get
        End Property

        ''' <summary>
        ''' The cached cuentaventas condition. It is independent of the cuentacompras cache, so
        ''' setting both filters queues two conditions.
        ''' </summary>
        Public ReadOnly Property Cuentaventas() As WhereParameter 
            Get
                If _Cuentaventas_W Is Nothing Then
                    _Cuentaventas_W = TearOff.Cuentaventas
                End If
                Return _Cuentaventas_W
            End Get
        End Property

        Public ReadOnly Property Detalleventas() As WhereParameter 
            Get
                If _Detalleventas_W Is Nothing Then
                    _Detalleventas_W = TearOff.Detalleventas
                End If
                Return _Detalleventas_W
            End Get
        End Property

        Public ReadOnly Property Anticipoiva() As WhereParameter 
            Get
                If _Anticipoiva_W Is Nothing Then
                    _Anticipoiva_W = TearOff.Anticipoiva
                End If
                Return _Anticipoiva_W
            End Get
        End Property

        Public ReadOnly Property Porcentaje_SIMPLIFI() As WhereParameter 
            Get
                If _Porcentaje_SIMPLIFI_W Is Nothing Then
                    _Porcentaje_SIMPLIFI_W = TearOff.Porcentaje_SIMPLIFI
                End If
                Return _Porcentaje_SIMPLIFI_W
            End Get
        End Property

        Public ReadOnly Property Cuenta_compras_SIMPLIFI() As WhereParameter 
            Get
                If _Cuenta_compras_SIMPLIFI_W Is Nothing Then
                    _Cuenta_compras_SIMPLIFI_W = TearOff.Cuenta_compras_SIMPLIFI
                End If
                Return _Cuenta_compras_SIMPLIFI_W
            End Get
        End Property

        Public ReadOnly Property Cuenta_autoreteIVA_SIMPLIFI() As WhereParameter 
            Get
                If _Cuenta_autoreteIVA_SIMPLIFI_W Is Nothing Then
                    _Cuenta_autoreteIVA_SIMPLIFI_W = TearOff.Cuenta_autoreteIVA_SIMPLIFI
                End If
                Return _Cuenta_autoreteIVA_SIMPLIFI_W
            End Get
        End Property

        ''' <summary>
        ''' The cached condition for cuenta_autoreteFuente_Autorete. Its cache field follows the
        ''' property name with an _W suffix, the same as all the others.
        ''' </summary>
        Public ReadOnly Property Cuenta_autoreteFuente_Autorete() As WhereParameter 
            Get
                If _Cuenta_autoreteFuente_Autorete_W Is Nothing Then
                    _Cuenta_autoreteFuente_Autorete_W = TearOff.Cuenta_autoreteFuente_Autorete
                End If
                Return _Cuenta_autoreteFuente_Autorete_W
            End Get
        End Property

        Public ReadOnly Property Detalle_autoreteFuente_Autoret() As WhereParameter 
            Get
                If _Detalle_autoreteFuente_Autoret_W Is Nothing Then
                    _Detalle_autoreteFuente_Autoret_W = TearOff.Detalle_autoreteFuente_Autoret
                End If
                Return _Detalle_autoreteFuente_Autoret_W
            End Get
        End Property

        ''' <summary>
        ''' The last cached property. If a column is added, it needs a property here, a cache field,
        ''' a line in WhereClauseReset, and a matching TearOff property.
        ''' </summary>
        Public ReadOnly Property CUENTA_ANTICIPOIVA() As WhereParameter 
            Get
                If _CUENTA_ANTICIPOIVA_W Is Nothing Then
                    _CUENTA_ANTICIPOIVA_W = TearOff.CUENTA_ANTICIPOIVA
                End If
                Return _CUENTA_ANTICIPOIVA_W
            End Get
        End Property

        ''' <summary>
        ''' Each _W field holds the WhereParameter returned by the first read of its property, or
        ''' Nothing until then and after every WhereClauseReset.
        ''' </summary>
        Private _Retencion_W As WhereParameter = Nothing 

        Private _Porcentaje_W As WhereParameter = Nothing 

        Private _Base_W As WhereParameter = Nothing 

        Private _Cuentacompras_W As WhereParameter = Nothing 

        Private _Detallecompras_W As WhereParameter = Nothing 

        Private _Cuentaventas_W As WhereParameter = Nothing 

        Private _Detalleventas_W As WhereParameter = Nothing 

        Private _Anticipoiva_W As WhereParameter = Nothing 

        Private _Porcentaje_SIMPLIFI_W As WhereParameter = Nothing 

        Private _Cuenta_compras_SIMPLIFI_W As WhereParameter = Nothing 

        Private _Cuenta_autoreteIVA_SIMPLIFI_W As WhereParameter = Nothing 

        Private _Cuenta_autoreteFuente_Autorete_W As WhereParameter = Nothing 

        Private _Detalle_autoreteFuente_Autoret_W As WhereParameter = Nothing 

        Private _CUENTA_ANTICIPOIVA_W As WhereParameter = Nothing 

        ''' <summary>
        ''' Clears every cached condition and then flushes the where parameters on the entity's
        ''' Query. Both halves are needed. Flushing alone would leave cached properties returning
        ''' parameters no longer on the Query, and clearing alone would leave old conditions in
        ''' place while new ones are added beside them.
        ''' </summary>
        Public Sub WhereClauseReset()

        ' All fourteen caches are set to Nothing, one per column, matching the fourteen fields
        ' declared above.
        _Retencion_W = Nothing
        _Porcentaje_W = Nothing
        _Base_W = Nothing
        _Cuentacompras_W = Nothing
        _Detallecompras_W = Nothing
        _Cuentaventas_W = Nothing
        _Detalleventas_W = Nothing
        _Anticipoiva_W = Nothing
        _Porcentaje_SIMPLIFI_W = Nothing
        _Cuenta_compras_SIMPLIFI_W = Nothing
        _Cuenta_autoreteIVA_SIMPLIFI_W = Nothing
        _Cuenta_autoreteFuente_Autorete_W = Nothing
        _Detalle_autoreteFuente_Autoret_W = Nothing
        _CUENTA_ANTICIPOIVA_W = Nothing
            ' The flush is called on the same Query that the TearOff properties add to. After it
            ' runs, the next read of any cached property registers a new condition.
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' The entity whose Query receives every condition built through this clause. It is set
        ''' only by the constructor.
        ''' </summary>
        Private _entity As BusinessEntity
        ''' <summary>
        ''' Created on the first read of TearOff and then reused for the life of this clause.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter
	
    End Class	


    ''' <summary>
    ''' Returns the entity's single WhereClause, creating it on the first read. Because FlushData
    ''' sets the field to Nothing, the first read after a flush gets a new clause with empty caches.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            ' The clause is created only when it is first needed and is passed Me, so its
            ' conditions go onto this entity's Query.
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
	
            Return _whereClause
        End Get
    End Property
	
    ''' <summary>
    ''' Stays Nothing until Where is read. FlushData resets it to Nothing again.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing 
#End Region	

#Region "Aggregate Clause"

    ''' <summary>
    ''' The aggregate counterpart of WhereClause. It caches one AggregateParameter for each of the
    ''' fourteen columns and registers each one on the entity's Query through AddAggregateParameter.
    ''' </summary>
    Public class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Built once per clause and reused. Like the where TearOff, its properties are not cached,
        ''' so each read queues another aggregate on the Query.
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
        ''' Each property creates an AggregateParameter from a column name and a new SqlParameter,
        ''' with no operand, adds it to the Query, and returns it. The local variable is named where
        ''' even though it holds an aggregate.
        ''' </summary>
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
	
		
        ''' <summary>
        ''' Aggregate on the key column retencion. Reading this property twice through TearOff
        ''' queues two separate aggregates on that column.
        ''' </summary>
        Public ReadOnly Property Retencion() As AggregateParameter
            Get
                ' The SqlParameter comes from the Parameters class, so it carries the same name,
                ' type and size as the ones used for loading and saving.
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Retencion, Parameters.Retencion)
                ' The aggregate is registered before it is returned, so discarding the result
                ' still leaves it on the Query.
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Porcentaje() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Porcentaje, Parameters.Porcentaje)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Base() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Base, Parameters.Base)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Cuentacompras() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuentacompras, Parameters.Cuentacompras)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Detallecompras() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Detallecompras, Parameters.Detallecompras)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Cuentaventas() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuentaventas, Parameters.Cuentaventas)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Detalleventas() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Detalleventas, Parameters.Detalleventas)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        ''' <summary>
        ''' Aggregate on anticipoiva, a Decimal column. It is separate from the CUENTA_ANTICIPOIVA
        ''' aggregate further down, which is a VarChar column.
        ''' </summary>
        Public ReadOnly Property Anticipoiva() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anticipoiva, Parameters.Anticipoiva)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Porcentaje_SIMPLIFI() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Porcentaje_SIMPLIFI, Parameters.Porcentaje_SIMPLIFI)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Cuenta_compras_SIMPLIFI() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuenta_compras_SIMPLIFI, Parameters.Cuenta_compras_SIMPLIFI)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Cuenta_autoreteIVA_SIMPLIFI() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuenta_autoreteIVA_SIMPLIFI, Parameters.Cuenta_autoreteIVA_SIMPLIFI)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Cuenta_autoreteFuente_Autorete() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuenta_autoreteFuente_Autorete, Parameters.Cuenta_autoreteFuente_Autorete)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Detalle_autoreteFuente_Autoret() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Detalle_autoreteFuente_Autoret, Parameters.Detalle_autoreteFuente_Autoret)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property CUENTA_ANTICIPOIVA() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTA_ANTICIPOIVA, Parameters.CUENTA_ANTICIPOIVA)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


            ''' <summary>
            ''' Back reference to the owning AggregateClause. It is used only to reach that clause's
            ''' _entity.
            ''' </summary>
            Private _clause as AggregateClause
        End Class
#End Region	

        ''' <summary>
        ''' Lazily registers one retencion aggregate on the first read and returns the same object
        ''' afterwards, until AggregateClauseReset clears the cache.
        ''' </summary>
        Public ReadOnly Property Retencion() As AggregateParameter 
            Get
                If _Retencion_W Is Nothing Then
                    _Retencion_W = TearOff.Retencion
                End If
                Return _Retencion_W
            End Get
        End Property

        ''' <summary>
        ''' Same pattern for porcentaje. Repeated reads do not add a second porcentaje aggregate.
        ''' </summary>
        Public ReadOnly Property Porcentaje() As AggregateParameter 
            Get
                If _Porcentaje_W Is Nothing Then
                    _Porcentaje_W = TearOff.Porcentaje
                End If
                Return _Porcentaje_W
            End Get
        End Property

        Public ReadOnly Property Base() As AggregateParameter 
            Get
                If _Base_W Is Nothing Then
                    _Base_W = TearOff.Base
                End If
                Return _Base_W
            End Get
        End Property

        Public ReadOnly Property Cuentacompras() As AggregateParameter 
            Get
                If _Cuentacompras_W Is Nothing Then
                    _Cuentacompras_W = TearOff.Cuentacompras
                End If
                Return _Cuentacompras_W
            End Get
        End Property

        Public ReadOnly Property Detallecompras() As AggregateParameter 
            Get
                If _Detallecompras_W Is Nothing Then
                    _Detallecompras_W = TearOff.Detallecompras
                End If
                Return _Detallecompras_W
            End Get
        End Property

        Public ReadOnly Property Cuentaventas() As AggregateParameter 
            Get
                If _Cuentaventas_W Is Nothing Then
                    _Cuentaventas_W = TearOff.Cuentaventas
                End If
                Return _Cuentaventas_W
            End Get
        End Property

        Public ReadOnly Property Detalleventas() As AggregateParameter 
            Get
                If _Detalleventas_W Is Nothing Then
                    _Detalleventas_W = TearOff.Detalleventas
                End If
                Return _Detalleventas_W
            End Get
        End Property

        Public ReadOnly Property Anticipoiva() As AggregateParameter 
            Get
                If _Anticipoiva_W Is Nothing Then
                    _Anticipoiva_W = TearOff.Anticipoiva
                End If
                Return _Anticipoiva_W
            End Get
        End Property

        Public ReadOnly Property Porcentaje_SIMPLIFI() As AggregateParameter 
            Get
                If _Porcentaje_SIMPLIFI_W Is Nothing Then
                    _Porcentaje_SIMPLIFI_W = TearOff.Porcentaje_SIMPLIFI
                End If
                Return _Porcentaje_SIMPLIFI_W
            End Get
        End Property

        Public ReadOnly Property Cuenta_compras_SIMPLIFI() As AggregateParameter 
            Get
                If _Cuenta_compras_SIMPLIFI_W Is Nothing Then
                    _Cuenta_compras_SIMPLIFI_W = TearOff.Cuenta_compras_SIMPLIFI
                End If
                Return _Cuenta_compras_SIMPLIFI_W
            End Get
        End Property

        Public ReadOnly Property Cuenta_autoreteIVA_SIMPLIFI() As AggregateParameter 
            Get
                If _Cuenta_autoreteIVA_SIMPLIFI_W Is Nothing Then
                    _Cuenta_autoreteIVA_SIMPLIFI_W = TearOff.Cuenta_autoreteIVA_SIMPLIFI
                End If
                Return _Cuenta_autoreteIVA_SIMPLIFI_W
            End Get
        End Property

        Public ReadOnly Property Cuenta_autoreteFuente_Autorete() As AggregateParameter 
            Get
                If _Cuenta_autoreteFuente_Autorete_W Is Nothing Then
                    _Cuenta_autoreteFuente_Autorete_W = TearOff.Cuenta_autoreteFuente_Autorete
                End If
                Return _Cuenta_autoreteFuente_Autorete_W
            End Get
        End Property

        Public ReadOnly Property Detalle_autoreteFuente_Autoret() As AggregateParameter 
            Get
                If _Detalle_autoreteFuente_Autoret_W Is Nothing Then
                    _Detalle_autoreteFuente_Autoret_W = TearOff.Detalle_autoreteFuente_Autoret
                End If
                Return _Detalle_autoreteFuente_Autoret_W
            End Get
        End Property

        ''' <summary>
        ''' The last cached aggregate property. A new column needs an entry here, in the TearOff
        ''' class, in the cache fields and in AggregateClauseReset.
        ''' </summary>
        Public ReadOnly Property CUENTA_ANTICIPOIVA() As AggregateParameter 
            Get
                If _CUENTA_ANTICIPOIVA_W Is Nothing Then
                    _CUENTA_ANTICIPOIVA_W = TearOff.CUENTA_ANTICIPOIVA
                End If
                Return _CUENTA_ANTICIPOIVA_W
            End Get
        End Property

        ''' <summary>
        ''' These cache fields have the same names as the WhereClause ones but are separate fields
        ''' of a different class, typed as AggregateParameter.
        ''' </summary>
        Private _Retencion_W As AggregateParameter = Nothing 

        Private _Porcentaje_W As AggregateParameter = Nothing 

        Private _Base_W As AggregateParameter = Nothing 

        Private _Cuentacompras_W As AggregateParameter = Nothing 

        Private _Detallecompras_W As AggregateParameter = Nothing 

        Private _Cuentaventas_W As AggregateParameter = Nothing 

        Private _Detalleventas_W As AggregateParameter = Nothing 

        Private _Anticipoiva_W As AggregateParameter = Nothing 

        Private _Porcentaje_SIMPLIFI_W As AggregateParameter = Nothing 

        Private _Cuenta_compras_SIMPLIFI_W As AggregateParameter = Nothing 

        Private _Cuenta_autoreteIVA_SIMPLIFI_W As AggregateParameter = Nothing 

        Private _Cuenta_autoreteFuente_Autorete_W As AggregateParameter = Nothing 

        Private _Detalle_autoreteFuente_Autoret_W As AggregateParameter = Nothing 

        Private _CUENTA_ANTICIPOIVA_W As AggregateParameter = Nothing 

        ''' <summary>
        ''' Clears all fourteen aggregate caches and then flushes the Query's aggregate parameters,
        ''' leaving the where conditions alone. The order follows WhereClauseReset, so the next read
        ''' of any property registers a new aggregate.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _Retencion_W = Nothing
        _Porcentaje_W = Nothing
        _Base_W = Nothing
        _Cuentacompras_W = Nothing
        _Detallecompras_W = Nothing
        _Cuentaventas_W = Nothing
        _Detalleventas_W = Nothing
        _Anticipoiva_W = Nothing
        _Porcentaje_SIMPLIFI_W = Nothing
        _Cuenta_compras_SIMPLIFI_W = Nothing
        _Cuenta_autoreteIVA_SIMPLIFI_W = Nothing
        _Cuenta_autoreteFuente_Autorete_W = Nothing
        _Detalle_autoreteFuente_Autoret_W = Nothing
        _CUENTA_ANTICIPOIVA_W = Nothing
            ' Acts only on aggregate parameters. Where conditions stay on the Query until
            ' WhereClauseReset or FlushData.
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        ''' <summary>
        ''' The entity whose Query receives the aggregates. It is passed in by the Aggregate
        ''' property as Me.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
	
    End Class	
	
    ''' <summary>
    ''' Returns the entity's AggregateClause, creating it on the first read. FlushData sets the
    ''' field back to Nothing, so the first read after a flush gets a clause with empty caches.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing then
                _aggregateClause = New AggregateClause(Me)
            End If
	
            Return _aggregateClause
        End Get
    End Property
	
    ''' <summary>
    ''' Stays Nothing until Aggregate is first read.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing 

#End Region	

	
    ''' <summary>
    ''' Builds the stored procedure command the base class uses to insert new rows. All fourteen
    ''' columns are bound by CreateParameters, so the insert procedure receives every column value,
    ''' including nulls.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
		
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        ' Uses the same bracketed schema prefix and procedure naming pattern as the load methods.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_retencionesInsert]"
	
        ' Every parameter is bound to a DataTable column through SourceColumn. The values are read
        ' from each row when the command runs, not when it is built here.
        CreateParameters(cmd)

	
        Return cmd
	
    End Function
	
    ''' <summary>
    ''' Builds the update command with the same fourteen parameters as insert, so the update
    ''' procedure receives the key and every other column together.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
		
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText =  "[" + Me.SchemaStoredProcedure + "proc_retencionesUpdate]"
	
        ' The key is bound with DataRowVersion.Current like every other column. If a loaded row's
        ' retencion value is changed, the new value is what @Retencion carries.
        CreateParameters(cmd)

	
        Return cmd
	
    End Function	
	
    Protected Overrides Function GetDeleteCommand() As IDbCommand
		
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText =  "[" + Me.SchemaStoredProcedure + "proc_retencionesDelete]"
	
        Dim p As SqlParameter
        ' Parameters.Retencion returns a new SqlParameter, so this instance belongs only to the
        ' delete command's collection.
        p = cmd.Parameters.Add(Parameters.Retencion)
        p.SourceColumn = ColumnNames.Retencion
        ' The key value is taken from the row's Current version, like in the insert and update
        ' commands.
        p.SourceVersion = DataRowVersion.Current


        Return cmd
	
    End Function	
	
    ''' <summary>
    ''' Shared by the insert and update commands. It adds one parameter per column in a fixed order
    ''' and maps each one to its DataTable column name for the row's Current version.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
        Dim p As SqlParameter
        ' Parameters returns a new SqlParameter on every read. This matters because ADO.NET lets a
        ' SqlParameter belong to only one parameter collection, and the insert and update commands
        ' each need their own.
        p = cmd.Parameters.Add(Parameters.Retencion)
        p.SourceColumn = ColumnNames.Retencion
        ' Current means the value after any edits to the row, as opposed to the value it had when
        ' loaded.
        p.SourceVersion = DataRowVersion.Current

        ' Same three steps as for the key: add the parameter, bind its SourceColumn, and use the
        ' Current row version. Every later column repeats this pattern.
        p = cmd.Parameters.Add(Parameters.Porcentaje)
        p.SourceColumn = ColumnNames.Porcentaje
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Base)
        p.SourceColumn = ColumnNames.Base
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cuentacompras)
        p.SourceColumn = ColumnNames.Cuentacompras
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Detallecompras)
        p.SourceColumn = ColumnNames.Detallecompras
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cuentaventas)
        p.SourceColumn = ColumnNames.Cuentaventas
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Detalleventas)
        p.SourceColumn = ColumnNames.Detalleventas
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Anticipoiva)
        p.SourceColumn = ColumnNames.Anticipoiva
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Porcentaje_SIMPLIFI)
        p.SourceColumn = ColumnNames.Porcentaje_SIMPLIFI
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cuenta_compras_SIMPLIFI)
        p.SourceColumn = ColumnNames.Cuenta_compras_SIMPLIFI
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cuenta_autoreteIVA_SIMPLIFI)
        p.SourceColumn = ColumnNames.Cuenta_autoreteIVA_SIMPLIFI
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cuenta_autoreteFuente_Autorete)
        p.SourceColumn = ColumnNames.Cuenta_autoreteFuente_Autorete
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Detalle_autoreteFuente_Autoret)
        p.SourceColumn = ColumnNames.Detalle_autoreteFuente_Autoret
        p.SourceVersion = DataRowVersion.Current

        ' The last binding. Adding a column needs a block here, a Parameters property, and a
        ' matching argument in both the insert and update procedures.
        p = cmd.Parameters.Add(Parameters.CUENTA_ANTICIPOIVA)
        p.SourceColumn = ColumnNames.CUENTA_ANTICIPOIVA
        p.SourceVersion = DataRowVersion.Current


    End Sub
	
    ''' <summary>
    ''' Protected factory of SqlParameters, one property per column. Each read returns a new object,
    ''' so callers can add the result to any command or dictionary without sharing instances.
    ''' </summary>
    Protected Class Parameters 		
		
        Public Shared ReadOnly Property Retencion As SqlParameter
            Get
                ' The key parameter is fixed-length Char of size 2. It is the only Char parameter
                ' here; the other text columns use VarChar.
                Return New SqlParameter("@Retencion", SqlDbType.Char, 2)
            End Get
        End Property

        Public Shared ReadOnly Property Porcentaje As SqlParameter
            Get
                ' Decimal parameters are created with size 0 and no precision or scale set here.
                Return New SqlParameter("@Porcentaje", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Base As SqlParameter
            Get
                Return New SqlParameter("@Base", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Cuentacompras As SqlParameter
            Get
                ' Account columns are declared as VarChar of size 20. If the table column is
                ' widened, this size needs to change with it.
                Return New SqlParameter("@Cuentacompras", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Detallecompras As SqlParameter
            Get
                ' Detalle columns are declared as VarChar of size 30, the widest text size in this
                ' class.
                Return New SqlParameter("@Detallecompras", SqlDbType.VarChar, 30)
            End Get
        End Property

        Public Shared ReadOnly Property Cuentaventas As SqlParameter
            Get
                Return New SqlParameter("@Cuentaventas", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Detalleventas As SqlParameter
            Get
                Return New SqlParameter("@Detalleventas", SqlDbType.VarChar, 30)
            End Get
        End Property

        Public Shared ReadOnly Property Anticipoiva As SqlParameter
            Get
                ' anticipoiva is Decimal, while CUENTA_ANTICIPOIVA below is VarChar(20). The two
                ' similar names are different columns with different types.
                Return New SqlParameter("@Anticipoiva", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Porcentaje_SIMPLIFI As SqlParameter
            Get
                ' The parameter name keeps the column's mixed-case spelling, @Porcentaje_SIMPLIFI.
                Return New SqlParameter("@Porcentaje_SIMPLIFI", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Cuenta_compras_SIMPLIFI As SqlParameter
            Get
                Return New SqlParameter("@Cuenta_compras_SIMPLIFI", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Cuenta_autoreteIVA_SIMPLIFI As SqlParameter
            Get
                Return New SqlParameter("@Cuenta_autoreteIVA_SIMPLIFI", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Cuenta_autoreteFuente_Autorete As SqlParameter
            Get
                Return New SqlParameter("@Cuenta_autoreteFuente_Autorete", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Detalle_autoreteFuente_Autoret As SqlParameter
            Get
                Return New SqlParameter("@Detalle_autoreteFuente_Autoret", SqlDbType.VarChar, 30)
            End Get
        End Property

        Public Shared ReadOnly Property CUENTA_ANTICIPOIVA As SqlParameter
            Get
                ' The parameter for the all-upper-case CUENTA_ANTICIPOIVA column, sized like the
                ' other account columns.
                Return New SqlParameter("@CUENTA_ANTICIPOIVA", SqlDbType.VarChar, 20)
            End Get
        End Property

	End Class

#Region "Properties"	
	
        ''' <summary>
        ''' Typed access to the key column. Reads and writes go through the base GetString and
        ''' SetString, keyed by the lower-case column name in ColumnNames.
        ''' </summary>
        Public Overridable Property Retencion As String
            Get
                ' Reads directly from the base class without checking for null. The s_ properties
                ' further down are the ones that test IsColumnNull first.
                Return MyBase.GetString(ColumnNames.Retencion)
            End Get
            Set(ByVal Value As String)
                ' Writes the value into the current row's retencion column. It is saved when the
                ' insert or update command later reads the row's Current version.
                MyBase.SetString(ColumnNames.Retencion, Value)
            End Set
        End Property

        ''' <summary>
        ''' Decimal access to porcentaje through GetDecimal and SetDecimal. Its Decimal type matches
        ''' the Decimal SqlParameter declared for the same column.
        ''' </summary>
        Public Overridable Property Porcentaje As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.Porcentaje)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.Porcentaje, Value)
            End Set
        End Property

        Public Overridable Property Base As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.Base)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.Base, Value)
            End Set
        End Property

        Public Overridable Property Cuentacompras As String
            Get
                Return MyBase.GetString(ColumnNames.Cuentacompras)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Cuentacompras, Value)
            End Set
        End Property

        Public Overridable Property Detallecompras As String
            Get
                Return MyBase.GetString(ColumnNames.Detallecompras)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Detallecompras, Value)
            End Set
        End Property

        Public Overridable Property Cuentaventas As String
            Get
                Return MyBase.GetString(ColumnNames.Cuentaventas)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Cuentaventas, Value)
            End Set
        End Property

        Public Overridable Property Detalleventas As String
            Get
                Return MyBase.GetString(ColumnNames.Detalleventas)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Detalleventas, Value)
            End Set
        End Property

        ''' <summary>
        ''' Decimal access to anticipoiva. It is unrelated to the String property CUENTA_ANTICIPOIVA
        ''' further down.
        ''' </summary>
        Public Overridable Property Anticipoiva As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.Anticipoiva)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.Anticipoiva, Value)
            End Set
        End Property

        Public Overridable Property Porcentaje_SIMPLIFI As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.Porcentaje_SIMPLIFI)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.Porcentaje_SIMPLIFI, Value)
            End Set
        End Property

        Public Overridable Property Cuenta_compras_SIMPLIFI As String
            Get
                Return MyBase.GetString(ColumnNames.Cuenta_compras_SIMPLIFI)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Cuenta_compras_SIMPLIFI, Value)
            End Set
        End Property

        Public Overridable Property Cuenta_autoreteIVA_SIMPLIFI As String
            Get
                Return MyBase.GetString(ColumnNames.Cuenta_autoreteIVA_SIMPLIFI)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Cuenta_autoreteIVA_SIMPLIFI, Value)
            End Set
        End Property

        Public Overridable Property Cuenta_autoreteFuente_Autorete As String
            Get
                Return MyBase.GetString(ColumnNames.Cuenta_autoreteFuente_Autorete)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Cuenta_autoreteFuente_Autorete, Value)
            End Set
        End Property

        Public Overridable Property Detalle_autoreteFuente_Autoret As String
            Get
                Return MyBase.GetString(ColumnNames.Detalle_autoreteFuente_Autoret)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Detalle_autoreteFuente_Autoret, Value)
            End Set
        End Property

        ''' <summary>
        ''' String access to the upper-case CUENTA_ANTICIPOIVA column. Here the property name and
        ''' the column name are spelled the same.
        ''' </summary>
        Public Overridable Property CUENTA_ANTICIPOIVA As String
            Get
                Return MyBase.GetString(ColumnNames.CUENTA_ANTICIPOIVA)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.CUENTA_ANTICIPOIVA, Value)
            End Set
        End Property

#End Region	

#Region "String Properties"
	
	    ''' <summary>
	    ''' String view of the key column. A null column reads as String.Empty, and assigning an
	    ''' empty string writes null, so values round-trip between text boxes and the row.
	    ''' </summary>
	    Public Overridable Property s_Retencion As String
            Get
                ' The null check comes first. A null column and a column holding text are told
                ' apart only here; the typed property above does no such check.
                If Me.IsColumnNull(ColumnNames.Retencion) Then Return String.Empty
                Return MyBase.GetStringAsString(ColumnNames.Retencion)
            End Get
            Set(ByVal Value As String)
                ' VB's = operator treats a Nothing string as equal to String.Empty, so assigning
                ' either one nulls the column. Any other text goes through SetStringAsString, and
                ' the value it returns is stored through the typed Retencion property.
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Retencion) Else Me.Retencion = MyBase.SetStringAsString(ColumnNames.Retencion, Value)
            End Set
        End Property
        ''' <summary>
        ''' String view of the Decimal porcentaje column. It reads through GetDecimalAsString and
        ''' returns String.Empty for a null column.
        ''' </summary>
        Public Overridable Property s_Porcentaje As String
            Get
                If Me.IsColumnNull(ColumnNames.Porcentaje) Then Return String.Empty
                Return MyBase.GetDecimalAsString(ColumnNames.Porcentaje)
            End Get
            Set(ByVal Value As String)
                ' Assigning "" or Nothing nulls porcentaje. Any other text, such as "12.5", is
                ' handed to SetDecimalAsString, and the Decimal it returns is stored through the
                ' Porcentaje property.
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Porcentaje) Else Me.Porcentaje = MyBase.SetDecimalAsString(ColumnNames.Porcentaje, Value)
            End Set
        End Property
        Public Overridable Property s_Base As String
            Get
                If Me.IsColumnNull(ColumnNames.Base) Then Return String.Empty
                Return MyBase.GetDecimalAsString(ColumnNames.Base)
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Base) Else Me.Base = MyBase.SetDecimalAsString(ColumnNames.Base, Value)
            End Set
        End Property
        Public Overridable Property s_Cuentacompras As String
            Get
                If Me.IsColumnNull(ColumnNames.Cuentacompras) Then Return String.Empty
                Return MyBase.GetStringAsString(ColumnNames.Cuentacompras)
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Cuentacompras) Else Me.Cuentacompras = MyBase.SetStringAsString(ColumnNames.Cuentacompras, Value)
            End Set
        End Property
        Public Overridable Property s_Detallecompras As String
            Get
                If Me.IsColumnNull(ColumnNames.Detallecompras) Then Return String.Empty
                Return MyBase.GetStringAsString(ColumnNames.Detallecompras)
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Detallecompras) Else Me.Detallecompras = MyBase.SetStringAsString(ColumnNames.Detallecompras, Value)
            End Set
        End Property
        Public Overridable Property s_Cuentaventas As String
            Get
                If Me.IsColumnNull(ColumnNames.Cuentaventas) Then Return String.Empty
                Return MyBase.GetStringAsString(ColumnNames.Cuentaventas)
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Cuentaventas) Else Me.Cuentaventas = MyBase.SetStringAsString(ColumnNames.Cuentaventas, Value)
            End Set
        End Property
        Public Overridable Property s_Detalleventas As String
            Get
                If Me.IsColumnNull(ColumnNames.Detalleventas) Then Return String.Empty
                Return MyBase.GetStringAsString(ColumnNames.Detalleventas)
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Detalleventas) Else Me.Detalleventas = MyBase.SetStringAsString(ColumnNames.Detalleventas, Value)
            End Set
        End Property
        ''' <summary>
        ''' Same Decimal-as-text handling as s_Porcentaje, applied to anticipoiva.
        ''' </summary>
        Public Overridable Property s_Anticipoiva As String
            Get
                If Me.IsColumnNull(ColumnNames.Anticipoiva) Then Return String.Empty
                Return MyBase.GetDecimalAsString(ColumnNames.Anticipoiva)
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Anticipoiva) Else Me.Anticipoiva = MyBase.SetDecimalAsString(ColumnNames.Anticipoiva, Value)
            End Set
        End Property
        Public Overridable Property s_Porcentaje_SIMPLIFI As String
            Get
                If Me.IsColumnNull(ColumnNames.Porcentaje_SIMPLIFI) Then Return String.Empty
                Return MyBase.GetDecimalAsString(ColumnNames.Porcentaje_SIMPLIFI)
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Porcentaje_SIMPLIFI) Else Me.Porcentaje_SIMPLIFI = MyBase.SetDecimalAsString(ColumnNames.Porcentaje_SIMPLIFI, Value)
            End Set
        End Property
        Public Overridable Property s_Cuenta_compras_SIMPLIFI As String
            Get
                If Me.IsColumnNull(ColumnNames.Cuenta_compras_SIMPLIFI) Then Return String.Empty
                Return MyBase.GetStringAsString(ColumnNames.Cuenta_compras_SIMPLIFI)
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Cuenta_compras_SIMPLIFI) Else Me.Cuenta_compras_SIMPLIFI = MyBase.SetStringAsString(ColumnNames.Cuenta_compras_SIMPLIFI, Value)
            End Set
        End Property
        Public Overridable Property s_Cuenta_autoreteIVA_SIMPLIFI As String
            Get
                If Me.IsColumnNull(ColumnNames.Cuenta_autoreteIVA_SIMPLIFI) Then Return String.Empty
                Return MyBase.GetStringAsString(ColumnNames.Cuenta_autoreteIVA_SIMPLIFI)
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Cuenta_autoreteIVA_SIMPLIFI) Else Me.Cuenta_autoreteIVA_SIMPLIFI = MyBase.SetStringAsString(ColumnNames.Cuenta_autoreteIVA_SIMPLIFI, Value)
            End Set
        End Property
        Public Overridable Property s_Cuenta_autoreteFuente_Autorete As String
            Get
                If Me.IsColumnNull(ColumnNames.Cuenta_autoreteFuente_Autorete) Then Return String.Empty
                Return MyBase.GetStringAsString(ColumnNames.Cuenta_autoreteFuente_Autorete)
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Cuenta_autoreteFuente_Autorete) Else Me.Cuenta_autoreteFuente_Autorete = MyBase.SetStringAsString(ColumnNames.Cuenta_autoreteFuente_Autorete, Value)
            End Set
        End Property
        Public Overridable Property s_Detalle_autoreteFuente_Autoret As String
            Get
                If Me.IsColumnNull(ColumnNames.Detalle_autoreteFuente_Autoret) Then Return String.Empty
                Return MyBase.GetStringAsString(ColumnNames.Detalle_autoreteFuente_Autoret)
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.Detalle_autoreteFuente_Autoret) Else Me.Detalle_autoreteFuente_Autoret = MyBase.SetStringAsString(ColumnNames.Detalle_autoreteFuente_Autoret, Value)
            End Set
        End Property
        ''' <summary>
        ''' The last string property. Its name is listed in StringPropertyNames as
        ''' s_CUENTA_ANTICIPOIVA.
        ''' </summary>
        Public Overridable Property s_CUENTA_ANTICIPOIVA As String
            Get
                If Me.IsColumnNull(ColumnNames.CUENTA_ANTICIPOIVA) Then Return String.Empty
                Return MyBase.GetStringAsString(ColumnNames.CUENTA_ANTICIPOIVA)
            End Get
            Set(ByVal Value As String)
                ' Follows the same rule as every s_ setter here: an empty string or Nothing nulls
                ' the column, and any other text is converted and stored through the typed
                ' property.
                If String.Empty = Value Then Me.SetColumnNull(ColumnNames.CUENTA_ANTICIPOIVA) Else Me.CUENTA_ANTICIPOIVA = MyBase.SetStringAsString(ColumnNames.CUENTA_ANTICIPOIVA, Value)
            End Set
        End Property

#End Region
	
#Region "Column Names"
    ''' <summary>
    ''' DataTable column names. They are used as the keys of the base accessors, as SourceColumn
    ''' values and in where and aggregate parameters, so each must match the table column's spelling
    ''' exactly.
    ''' </summary>
    Public class ColumnNames
        
        ''' <summary>
        ''' The key column is written in lower case, while its property name in PropertyNames starts
        ''' with a capital.
        ''' </summary>
        Public Const Retencion As String = "retencion"
        Public Const Porcentaje As String = "porcentaje"
        Public Const Base As String = "base"
        Public Const Cuentacompras As String = "cuentacompras"
        Public Const Detallecompras As String = "detallecompras"
        Public Const Cuentaventas As String = "cuentaventas"
        Public Const Detalleventas As String = "detalleventas"
        Public Const Anticipoiva As String = "anticipoiva"
        ''' <summary>
        ''' Mixed case is kept exactly. The lookups in ToPropertyName and ToColumnName compare names
        ''' case-sensitively.
        ''' </summary>
        Public Const Porcentaje_SIMPLIFI As String = "porcentaje_SIMPLIFI"
        Public Const Cuenta_compras_SIMPLIFI As String = "cuenta_compras_SIMPLIFI"
        Public Const Cuenta_autoreteIVA_SIMPLIFI As String = "cuenta_autoreteIVA_SIMPLIFI"
        Public Const Cuenta_autoreteFuente_Autorete As String = "cuenta_autoreteFuente_Autorete"
        Public Const Detalle_autoreteFuente_Autoret As String = "detalle_autoreteFuente_Autoret"
        ''' <summary>
        ''' The only column name written fully in upper case, so it matches its property name letter
        ''' for letter.
        ''' </summary>
        Public Const CUENTA_ANTICIPOIVA As String = "CUENTA_ANTICIPOIVA"


        ''' <summary>
        ''' Maps a column name to its property name using a lazily built table. For example,
        ''' "cuentaventas" returns "Cuentaventas", while "Cuentaventas" or an unknown name returns
        ''' Nothing, because Hashtable keys are case-sensitive by default.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            ' The table is built on the first call only, and every later call reuses it.
            If ht Is Nothing Then

                ht = new Hashtable
				
                ' Keys are ColumnNames constants and values are PropertyNames constants, one entry
                ' per column, fourteen in all.
                ht(Retencion) = _retenciones.PropertyNames.Retencion
                ht(Porcentaje) = _retenciones.PropertyNames.Porcentaje
                ht(Base) = _retenciones.PropertyNames.Base
                ht(Cuentacompras) = _retenciones.PropertyNames.Cuentacompras
                ht(Detallecompras) = _retenciones.PropertyNames.Detallecompras
                ht(Cuentaventas) = _retenciones.PropertyNames.Cuentaventas
                ht(Detalleventas) = _retenciones.PropertyNames.Detalleventas
                ht(Anticipoiva) = _retenciones.PropertyNames.Anticipoiva
                ht(Porcentaje_SIMPLIFI) = _retenciones.PropertyNames.Porcentaje_SIMPLIFI
                ht(Cuenta_compras_SIMPLIFI) = _retenciones.PropertyNames.Cuenta_compras_SIMPLIFI
                ht(Cuenta_autoreteIVA_SIMPLIFI) = _retenciones.PropertyNames.Cuenta_autoreteIVA_SIMPLIFI
                ht(Cuenta_autoreteFuente_Autorete) = _retenciones.PropertyNames.Cuenta_autoreteFuente_Autorete
                ht(Detalle_autoreteFuente_Autoret) = _retenciones.PropertyNames.Detalle_autoreteFuente_Autoret
                ht(CUENTA_ANTICIPOIVA) = _retenciones.PropertyNames.CUENTA_ANTICIPOIVA

			End If
			
			' A missing key gives Nothing from the Hashtable indexer, and CType turns that into a
			' Nothing String rather than throwing.
			return CType(ht(columnName), String)
				
        End Function

        ''' <summary>
        ''' A Shared field, so one lookup table serves every instance. It is separate from the field
        ''' of the same name in PropertyNames.
        ''' </summary>
        Shared Private ht as Hashtable = Nothing        	
    End Class
#End Region	
	


#Region "Property Names"
    ''' <summary>
    ''' The public property names of this class. They must match the property declarations above
    ''' exactly, since ToColumnName maps them back to column names.
    ''' </summary>
    Public class PropertyNames
        
        
        ''' <summary>
        ''' Starts with a capital, while its column counterpart "retencion" does not. Converting
        ''' between the two needs the lookup functions, not a change of case.
        ''' </summary>
        Public Const Retencion As String = "Retencion"
        Public Const Porcentaje As String = "Porcentaje"
        Public Const Base As String = "Base"
        Public Const Cuentacompras As String = "Cuentacompras"
        Public Const Detallecompras As String = "Detallecompras"
        Public Const Cuentaventas As String = "Cuentaventas"
        Public Const Detalleventas As String = "Detalleventas"
        Public Const Anticipoiva As String = "Anticipoiva"
        Public Const Porcentaje_SIMPLIFI As String = "Porcentaje_SIMPLIFI"
        Public Const Cuenta_compras_SIMPLIFI As String = "Cuenta_compras_SIMPLIFI"
        Public Const Cuenta_autoreteIVA_SIMPLIFI As String = "Cuenta_autoreteIVA_SIMPLIFI"
        Public Const Cuenta_autoreteFuente_Autorete As String = "Cuenta_autoreteFuente_Autorete"
        Public Const Detalle_autoreteFuente_Autoret As String = "Detalle_autoreteFuente_Autoret"
        Public Const CUENTA_ANTICIPOIVA As String = "CUENTA_ANTICIPOIVA"

        ''' <summary>
        ''' The reverse of ColumnNames.ToPropertyName. For example, "Anticipoiva" returns
        ''' "anticipoiva", and "anticipoiva" returns Nothing because keys here are property names.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
				
                ' Keys are PropertyNames constants and values are ColumnNames constants, mirroring
                ' the table in ColumnNames entry by entry.
                ht(Retencion) = _retenciones.ColumnNames.Retencion
                ht(Porcentaje) = _retenciones.ColumnNames.Porcentaje
                ht(Base) = _retenciones.ColumnNames.Base
                ht(Cuentacompras) = _retenciones.ColumnNames.Cuentacompras
                ht(Detallecompras) = _retenciones.ColumnNames.Detallecompras
                ht(Cuentaventas) = _retenciones.ColumnNames.Cuentaventas
                ht(Detalleventas) = _retenciones.ColumnNames.Detalleventas
                ht(Anticipoiva) = _retenciones.ColumnNames.Anticipoiva
                ht(Porcentaje_SIMPLIFI) = _retenciones.ColumnNames.Porcentaje_SIMPLIFI
                ht(Cuenta_compras_SIMPLIFI) = _retenciones.ColumnNames.Cuenta_compras_SIMPLIFI
                ht(Cuenta_autoreteIVA_SIMPLIFI) = _retenciones.ColumnNames.Cuenta_autoreteIVA_SIMPLIFI
                ht(Cuenta_autoreteFuente_Autorete) = _retenciones.ColumnNames.Cuenta_autoreteFuente_Autorete
                ht(Detalle_autoreteFuente_Autoret) = _retenciones.ColumnNames.Detalle_autoreteFuente_Autoret
                ht(CUENTA_ANTICIPOIVA) = _retenciones.ColumnNames.CUENTA_ANTICIPOIVA

			End If
			
			' An unknown or differently cased property name returns Nothing instead of raising an
			' error, so callers must check the result.
			return CType(ht(propertyName), String)
				
        End Function
		
        ''' <summary>
        ''' This class's own Shared table, built the first time ToColumnName is called.
        ''' </summary>
        Shared Private ht as Hashtable = Nothing		
    End Class
#End Region	
	
#Region "StringPropertyNames"	
    ''' <summary>
    ''' Names of the s_ string properties. Each constant is keyed by the plain property name and
    ''' holds that name with an s_ prefix. There is no lookup function here.
    ''' </summary>
    Public class StringPropertyNames
        
        ''' <summary>
        ''' Porcentaje maps to s_Porcentaje in the same way; every entry follows this prefix rule.
        ''' </summary>
        Public Const Retencion As String = "s_Retencion"
        Public Const Porcentaje As String = "s_Porcentaje"
        Public Const Base As String = "s_Base"
        Public Const Cuentacompras As String = "s_Cuentacompras"
        Public Const Detallecompras As String = "s_Detallecompras"
        Public Const Cuentaventas As String = "s_Cuentaventas"
        Public Const Detalleventas As String = "s_Detalleventas"
        Public Const Anticipoiva As String = "s_Anticipoiva"
        Public Const Porcentaje_SIMPLIFI As String = "s_Porcentaje_SIMPLIFI"
        Public Const Cuenta_compras_SIMPLIFI As String = "s_Cuenta_compras_SIMPLIFI"
        Public Const Cuenta_autoreteIVA_SIMPLIFI As String = "s_Cuenta_autoreteIVA_SIMPLIFI"
        Public Const Cuenta_autoreteFuente_Autorete As String = "s_Cuenta_autoreteFuente_Autorete"
        Public Const Detalle_autoreteFuente_Autoret As String = "s_Detalle_autoreteFuente_Autoret"
        Public Const CUENTA_ANTICIPOIVA As String = "s_CUENTA_ANTICIPOIVA"

    End Class
#End Region		
	
End Class
