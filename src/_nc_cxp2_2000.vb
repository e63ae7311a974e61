' Maps one row set of the database table or view nc_cxp2_2000 onto a dOOdads SqlClientEntity, with
' typed and string-typed accessors for its nine columns. The nested WhereClause and
' AggregateClause classes build query conditions and aggregates: each accessor creates a parameter
' and registers it on the entity's Query object, which the base class later uses when it loads.
' Loading, inserting, updating and deleting all run through stored procedures whose names are the
' SchemaStoredProcedure prefix joined to a proc_nc_cxp2_2000 suffix. The Parameters, ColumnNames
' and PropertyNames classes keep SQL parameter definitions, column names and property names in
' step, so each column appears under one constant in each class.
#Region "Namespace Imports"
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Declared MustInherit, so callers work through a concrete subclass. That subclass may override
''' any of the Overridable properties and loaders below, and the string accessors call the typed
''' properties through Me, so such overrides also apply there.
''' </summary>
Public MustInherit Class _nc_cxp2_2000
    Inherits SqlClientEntity

    ''' <summary>
    ''' Both the source that queries read from and the name the base class maps the loaded rows to
    ''' are set to the same table name, before any load or save runs.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "nc_cxp2_2000"
        Me.MappingName = "nc_cxp2_2000"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters for a dynamic query. Each column property returns one cached
    ''' WhereParameter per clause instance, so repeated reads of, for example, Where.Numero add only
    ''' one condition on numero. To add several conditions on the same column, callers go through
    ''' TearOff, which registers a new parameter on every read.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is kept so that the tear-offs can reach its Query object; the clause does not
        ''' own or copy the entity.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Lazy cache: the first read takes TearOff.Numero, which already adds the condition to the
        ''' query. Later reads return that same object, so a value or operator set on it changes the
        ''' one registered condition rather than adding another. The other column properties below
        ''' follow the same pattern.
        ''' </summary>
        Public ReadOnly Property Numero() As WhereParameter
            Get
                If _Numero_W Is Nothing Then
                    _Numero_W = TearOff.Numero
                End If
                Return _Numero_W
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

        Public ReadOnly Property Id() As WhereParameter
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        Public ReadOnly Property Anulado() As WhereParameter
            Get
                If _Anulado_W Is Nothing Then
                    _Anulado_W = TearOff.Anulado
                End If
                Return _Anulado_W
            End Get
        End Property

        Public ReadOnly Property Descripcion() As WhereParameter
            Get
                If _Descripcion_W Is Nothing Then
                    _Descripcion_W = TearOff.Descripcion
                End If
                Return _Descripcion_W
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

        Public ReadOnly Property Naturaleza() As WhereParameter
            Get
                If _Naturaleza_W Is Nothing Then
                    _Naturaleza_W = TearOff.Naturaleza
                End If
                Return _Naturaleza_W
            End Get
        End Property

        Public ReadOnly Property Cuentacontable() As WhereParameter
            Get
                If _Cuentacontable_W Is Nothing Then
                    _Cuentacontable_W = TearOff.Cuentacontable
                End If
                Return _Cuentacontable_W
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

        ''' <summary>
        ''' One cache slot per column. Nothing means no condition has yet been created through the
        ''' cached properties; it does not reflect conditions added directly through TearOff.
        ''' </summary>
        Private _Numero_W As WhereParameter = Nothing
        Private _Factura_W As WhereParameter = Nothing
        Private _Id_W As WhereParameter = Nothing
        Private _Anulado_W As WhereParameter = Nothing
        Private _Descripcion_W As WhereParameter = Nothing
        Private _Valor_W As WhereParameter = Nothing
        Private _Naturaleza_W As WhereParameter = Nothing
        Private _Cuentacontable_W As WhereParameter = Nothing
        Private _CCOSTOS_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears every cached slot and then removes all where parameters from the entity's query.
        ''' Both steps are needed: if only the cache were cleared, old conditions would stay in the
        ''' query, and if only the query were flushed, the next read of a cached property would
        ''' return an object the query no longer holds, so its value would be ignored.
        ''' </summary>
        Public Sub WhereClauseReset()

        _Numero_W = Nothing
        _Factura_W = Nothing
        _Id_W = Nothing
        _Anulado_W = Nothing
        _Descripcion_W = Nothing
        _Valor_W = Nothing
        _Naturaleza_W = Nothing
        _Cuentacontable_W = Nothing
        _CCOSTOS_W = Nothing
            ' Runs after the slots are cleared, so the next column read creates and registers a
            ' fresh parameter on the emptied query.
            Me._entity.Query.FlushWhereParameters()

        End Sub
    
        ''' <summary>
        ''' Set once in the constructor. The nested TearOffWhereParameter reads it through its
        ''' _clause field, which works because a nested class can see the private members of its
        ''' containing class.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
            ''' <summary>
            ''' Created on first use and kept for the life of the clause. The tear-off holds no
            ''' per-column state, so sharing one instance is enough.
            ''' </summary>
            Public ReadOnly Property TearOff As TearOffWhereParameter
                Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffWhereParameter(Me)
                End If
                Return _tearOff
                End Get
            End Property

#Region "WhereParameter TearOff's"
        ''' <summary>
        ''' Factory for uncached where conditions. Every property read builds a new WhereParameter
        ''' and appends it to the query, so reading TearOff.Valor twice gives two separate
        ''' conditions on valor, each with its own value.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
            ''' <summary>
            ''' Uses the column name from ColumnNames and a new SqlParameter from Parameters, so the
            ''' condition carries the same SQL type and size (Char 12 here) that the insert and
            ''' update commands use.
            ''' </summary>
            Public ReadOnly Property Numero() As WhereParameter
                Get
                    ' Equal is only the starting operand; the caller can change it on the returned
                    ' object, and the change takes effect because the same instance is the one
                    ' held by the query.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
                    ' The method name is used exactly as the base Query object spells it.
                    ' Registration happens inside the getter, so even reading the property without
                    ' setting a value adds the condition.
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

            Public ReadOnly Property Id() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Anulado() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Descripcion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Valor() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Naturaleza() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Naturaleza, Parameters.Naturaleza, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cuentacontable() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CCOSTOS() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back-reference to the owning clause, through which each tear-off reaches the entity
            ''' and its Query.
            ''' </summary>
            Private _clause As WhereClause
        End Class
#End Region    

    End Class
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Counterpart of WhereClause for aggregates: it caches one AggregateParameter per column and
    ''' registers it on the entity's Query the first time each column is read. Unlike the where
    ''' parameters, these are built without an operand.
    ''' </summary>
    Public Class AggregateClause

        ''' <summary>
        ''' Keeps the entity only to reach its Query object.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
        ''' <summary>
        ''' The first read goes through TearOff, which creates the parameter and adds it to the
        ''' query. Later reads return that same instance, so settings made on it apply to the single
        ''' registered aggregate for numero.
        ''' </summary>
        Public ReadOnly Property Numero() As AggregateParameter
            Get
                If _Numero_W Is Nothing Then
                    _Numero_W = TearOff.Numero
                End If
                Return _Numero_W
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

        Public ReadOnly Property Id() As AggregateParameter
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        Public ReadOnly Property Anulado() As AggregateParameter
            Get
                If _Anulado_W Is Nothing Then
                    _Anulado_W = TearOff.Anulado
                End If
                Return _Anulado_W
            End Get
        End Property

        Public ReadOnly Property Descripcion() As AggregateParameter
            Get
                If _Descripcion_W Is Nothing Then
                    _Descripcion_W = TearOff.Descripcion
                End If
                Return _Descripcion_W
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

        Public ReadOnly Property Naturaleza() As AggregateParameter
            Get
                If _Naturaleza_W Is Nothing Then
                    _Naturaleza_W = TearOff.Naturaleza
                End If
                Return _Naturaleza_W
            End Get
        End Property

        Public ReadOnly Property Cuentacontable() As AggregateParameter
            Get
                If _Cuentacontable_W Is Nothing Then
                    _Cuentacontable_W = TearOff.Cuentacontable
                End If
                Return _Cuentacontable_W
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

        ''' <summary>
        ''' Cache slots that mirror the where clause. They are cleared together by
        ''' AggregateClauseReset.
        ''' </summary>
        Private _Numero_W As AggregateParameter = Nothing
        Private _Factura_W As AggregateParameter = Nothing
        Private _Id_W As AggregateParameter = Nothing
        Private _Anulado_W As AggregateParameter = Nothing
        Private _Descripcion_W As AggregateParameter = Nothing
        Private _Valor_W As AggregateParameter = Nothing
        Private _Naturaleza_W As AggregateParameter = Nothing
        Private _Cuentacontable_W As AggregateParameter = Nothing
        Private _CCOSTOS_W As AggregateParameter = Nothing

        ''' <summary>
        ''' As in WhereClauseReset, clears the cache and flushes the query's aggregate list
        ''' together, so that no cached object can outlive its registration.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _Numero_W = Nothing
        _Factura_W = Nothing
        _Id_W = Nothing
        _Anulado_W = Nothing
        _Descripcion_W = Nothing
        _Valor_W = Nothing
        _Naturaleza_W = Nothing
        _Cuentacontable_W = Nothing
        _CCOSTOS_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub
    
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
            ''' <summary>
            ''' Created on first read and then reused, since the tear-off keeps nothing but its
            ''' back-reference.
            ''' </summary>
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
        ''' Builds an uncached aggregate each time a property is read and appends it to the query,
        ''' which allows the same column to be aggregated more than once.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
        
        Public ReadOnly Property Numero() As AggregateParameter
            Get
                ' The local is named where, but it holds an AggregateParameter. It gets the column
                ' name and a new typed SqlParameter, with no operand.
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
                ' Registration happens inside the getter, so reading the property alone adds an
                ' aggregate on the column.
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

        Public ReadOnly Property Id() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Anulado() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Descripcion() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descripcion, Parameters.Descripcion)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Valor() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Naturaleza() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Naturaleza, Parameters.Naturaleza)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Cuentacontable() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property CCOSTOS() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


            ''' <summary>
            ''' Link back to the AggregateClause, used to reach its private _entity field.
            ''' </summary>
            Private _clause As AggregateClause
        End Class
#End Region	

    End Class
#End Region	

#Region "Properties" 
        ''' <summary>
        ''' Typed accessors read and write the current row through the base class by column name.
        ''' They are Overridable, and the s_ string accessors below write through them.
        ''' </summary>
        Public Overridable Property Numero As String
            Get
                Return MyBase.GetString(ColumnNames.Numero)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Numero, Value)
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
        ''' Id is the key column. LoadByPrimaryKey and the delete command use it, and after an
        ''' insert it is filled from the stored procedure's output parameter.
        ''' </summary>
        Public Overridable Property Id As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.Id)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.Id, Value)
            End Set
        End Property

        Public Overridable Property Anulado As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.Anulado)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.Anulado, Value)
            End Set
        End Property

        Public Overridable Property Descripcion As String
            Get
                Return MyBase.GetString(ColumnNames.Descripcion)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Descripcion, Value)
            End Set
        End Property

        ''' <summary>
        ''' Held as Decimal; s_Valor reads and writes it as text through the base class's decimal
        ''' conversion calls.
        ''' </summary>
        Public Overridable Property Valor As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.Valor)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.Valor, Value)
            End Set
        End Property

        Public Overridable Property Naturaleza As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.Naturaleza)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.Naturaleza, Value)
            End Set
        End Property

        Public Overridable Property Cuentacontable As String
            Get
                Return MyBase.GetString(ColumnNames.Cuentacontable)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Cuentacontable, Value)
            End Set
        End Property

        Public Overridable Property CCOSTOS As String
            Get
                Return MyBase.GetString(ColumnNames.CCOSTOS)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.CCOSTOS, Value)
            End Set
        End Property


#Region "String Properties" 

        ''' <summary>
        ''' String view of a column, useful for text-bound controls. A null column reads as
        ''' String.Empty instead of being passed to the typed getter.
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
                ' In Visual Basic, comparing a String with = treats Nothing as equal to
                ' String.Empty, so assigning either "" or Nothing stores a database null instead
                ' of an empty value.
                If String.Empty = Value Then
                    Me.SetColumnNull(ColumnNames.Numero)
                Else
                    ' A non-empty value goes through the base class's string-conversion call, and
                    ' its result is stored through the typed Numero property, so an override of
                    ' Numero also sees writes made via s_Numero.
                    Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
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
                If String.Empty = Value Then
                    Me.SetColumnNull(ColumnNames.Factura)
                Else
                    Me.Factura = MyBase.SetStringAsString(ColumnNames.Factura, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer column exposed as text. For example, setting "" makes id null, after which s_Id
        ''' reads back String.Empty, while setting "42" passes the text to SetIntegerAsString and
        ''' stores the result through Id.
        ''' </summary>
        Public Overridable Property s_Id As String
            Get
                If Me.IsColumnNull(ColumnNames.Id) Then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.Id)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then
                    Me.SetColumnNull(ColumnNames.Id)
                Else
                    ' The text is converted by the base class, so parsing rules and the result on
                    ' text that is not a number depend on SetIntegerAsString.
                    Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null-or-convert rule as s_Id, applied to the anulado column.
        ''' </summary>
        Public Overridable Property s_Anulado As String
            Get
                If Me.IsColumnNull(ColumnNames.Anulado) Then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then
                    Me.SetColumnNull(ColumnNames.Anulado)
                Else
                    Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_Descripcion As String
            Get
                If Me.IsColumnNull(ColumnNames.Descripcion) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Descripcion)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then
                    Me.SetColumnNull(ColumnNames.Descripcion)
                Else
                    Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Decimal column as text. String.Empty in either direction stands for null, so a value of
        ''' zero is written as text and does not clear the column.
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
                If String.Empty = Value Then
                    Me.SetColumnNull(ColumnNames.Valor)
                Else
                    Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null handling as the other integer columns, applied to naturaleza.
        ''' </summary>
        Public Overridable Property s_Naturaleza As String
            Get
                If Me.IsColumnNull(ColumnNames.Naturaleza) Then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.Naturaleza)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then
                    Me.SetColumnNull(ColumnNames.Naturaleza)
                Else
                    Me.Naturaleza = MyBase.SetIntegerAsString(ColumnNames.Naturaleza, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Text column with the same rule: an empty string stores null, so an empty value is never
        ''' kept in cuentacontable through this accessor.
        ''' </summary>
        Public Overridable Property s_Cuentacontable As String
            Get
                If Me.IsColumnNull(ColumnNames.Cuentacontable) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Cuentacontable)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then
                    Me.SetColumnNull(ColumnNames.Cuentacontable)
                Else
                    Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' CCOSTOS is the only column whose name constant is not lowercase; its string accessor
        ''' behaves like the other text columns.
        ''' </summary>
        Public Overridable Property s_CCOSTOS As String
            Get
                If Me.IsColumnNull(ColumnNames.CCOSTOS) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.CCOSTOS)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = Value Then
                    Me.SetColumnNull(ColumnNames.CCOSTOS)
                Else
                    Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
                End If
            End Set
        End Property


#End Region  

#End Region	

#Region "Where Clause"
        ''' <summary>
        ''' Created on first use with this entity and kept until FlushData clears it. Every
        ''' condition added through it therefore goes to this entity's Query.
        ''' </summary>
        Public ReadOnly Property Where As WhereClause 
            Get
                If _whereClause Is Nothing Then
                    _whereClause = New WhereClause(Me)
                End If
                Return _whereClause
            End Get
        End Property

        ''' <summary>
        ''' Created lazily like Where, and dropped by FlushData as well.
        ''' </summary>
        Public ReadOnly Property Aggregate As AggregateClause 
            Get
                If _aggregateClause Is Nothing Then
                    _aggregateClause = New AggregateClause(Me)
                End If
                Return _aggregateClause
            End Get
        End Property

        ''' <summary>
        ''' Both fields start empty. They are set only by the Where and Aggregate getters and
        ''' cleared only by FlushData.
        ''' </summary>
        Private _whereClause As WhereClause = Nothing
        Private _aggregateClause As AggregateClause = Nothing
#End Region	

#Region "Public Methods"
        
    ''' <summary>
    ''' Adds a row by calling the base class only; the override adds no column defaults.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' Drops both clause objects before the base class flushes its data, so the next read of Where
    ''' or Aggregate builds a new clause with empty caches and does not return cached parameters
    ''' from before the flush.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub
		
    ''' <summary>
    ''' Loads every row through the LoadAll stored procedure. A Nothing parameter list tells
    ''' LoadFromSql to send no arguments, and its Boolean result is passed straight back to the
    ''' caller.
    ''' </summary>
    Public Function LoadAll() As Boolean
        Dim parameters As ListDictionary = Nothing
        
        ' The schema prefix is placed inside the square brackets, so the prefix and procedure name
        ' form one bracketed string.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nc_cxp2_2000LoadAll]", parameters, CommandType.StoredProcedure)
    End Function

    ''' <summary>
    ''' Uses the Id column as the key, so it expects at most one row. The success flag from
    ''' LoadFromSql is returned unchanged.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(Id As Integer) As Boolean
        Dim parameters As ListDictionary = New ListDictionary()
        ' The key of the list is a new SqlParameter named @Id with type Int, and the value is the
        ' Id passed in. This gives LoadFromSql both the parameter definition and its value.
        parameters.Add(_nc_cxp2_2000.Parameters.Id, Id)
        
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nc_cxp2_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
    End Function
		
#End Region	

	Protected Overrides Function GetInsertCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nc_cxp2_2000Insert]"
        
        CreateParameters(cmd)
        
        Dim p As SqlParameter
        ' CreateParameters has already added @Id to the collection, so it is found here by its
        ' parameter name rather than created again.
        p = cmd.Parameters(Parameters.Id.ParameterName)
        ' With the direction set to Output, the value the procedure writes to @Id can be copied
        ' back by the adapter into the row's id column through SourceColumn, so the row takes on
        ' its database key after the insert.
        p.Direction = ParameterDirection.Output

	
        Return cmd   
    End Function
	
    ''' <summary>
    ''' Binds every column, including Id, as input from the Current row version. The Update
    ''' procedure receives the full edited row and uses its own logic to find which record to
    ''' change.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nc_cxp2_2000Update]"
        
        CreateParameters(cmd)

        Return cmd   
    End Function
	
    Protected Overrides Function GetDeleteCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nc_cxp2_2000Delete]"

            Dim p As SqlParameter
            ' Parameters.Id returns a new SqlParameter, so this command owns its own instance.
            p = cmd.Parameters.Add(Parameters.Id)
            p.SourceColumn = ColumnNames.Id
            p.SourceVersion = DataRowVersion.Current

        Return cmd   
    End Function
	
	''' <summary>
	''' Shared by the insert and update commands. Each parameter is bound to its column through
	''' SourceColumn, so the data adapter fills values per row, and the parameters are added in the
	''' order of the column list.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
        Dim p As SqlParameter
            ' Add returns the same SqlParameter it was given, so p can be configured after it is
            ' placed in the collection.
            p = cmd.Parameters.Add(Parameters.Numero)
            p.SourceColumn = ColumnNames.Numero
            p.SourceVersion = DataRowVersion.Current

            p = cmd.Parameters.Add(Parameters.Factura)
            p.SourceColumn = ColumnNames.Factura
            p.SourceVersion = DataRowVersion.Current

            p = cmd.Parameters.Add(Parameters.Id)
            p.SourceColumn = ColumnNames.Id
            p.SourceVersion = DataRowVersion.Current

            p = cmd.Parameters.Add(Parameters.Anulado)
            p.SourceColumn = ColumnNames.Anulado
            p.SourceVersion = DataRowVersion.Current

            p = cmd.Parameters.Add(Parameters.Descripcion)
            p.SourceColumn = ColumnNames.Descripcion
            p.SourceVersion = DataRowVersion.Current

            p = cmd.Parameters.Add(Parameters.Valor)
            p.SourceColumn = ColumnNames.Valor
            p.SourceVersion = DataRowVersion.Current

            p = cmd.Parameters.Add(Parameters.Naturaleza)
            p.SourceColumn = ColumnNames.Naturaleza
            p.SourceVersion = DataRowVersion.Current

            p = cmd.Parameters.Add(Parameters.Cuentacontable)
            p.SourceColumn = ColumnNames.Cuentacontable
            p.SourceVersion = DataRowVersion.Current

            p = cmd.Parameters.Add(Parameters.CCOSTOS)
            p.SourceColumn = ColumnNames.CCOSTOS
            p.SourceVersion = DataRowVersion.Current


	End Sub

    ''' <summary>
    ''' Each property builds a new SqlParameter on every read, so each command gets separate
    ''' instances. In ADO.NET a SqlParameter can belong to only one parameter collection at a time,
    ''' and reusing one instance across commands would fail.
    ''' </summary>
    Protected Class Parameters 
        
        Public Shared ReadOnly Property Numero As SqlParameter
            Get
                ' A fixed-length Char of 12, while Factura uses VarChar of the same size. The
                ' sizes here set how much text each parameter carries to the server.
                Return New SqlParameter("@Numero", SqlDbType.Char, 12)
            End Get
        End Property

        Public Shared ReadOnly Property Factura As SqlParameter
            Get
                Return New SqlParameter("@Factura", SqlDbType.VarChar, 12)
            End Get
        End Property

        Public Shared ReadOnly Property Id As SqlParameter
            Get
                ' For a fixed-size type such as Int the size argument has no effect, so 0 is
                ' passed.
                Return New SqlParameter("@Id", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Anulado As SqlParameter
            Get
                Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Descripcion As SqlParameter
            Get
                Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
            End Get
        End Property

        Public Shared ReadOnly Property Valor As SqlParameter
            Get
                ' Created with size 0 and with no precision or scale set on the parameter.
                Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Naturaleza As SqlParameter
            Get
                Return New SqlParameter("@Naturaleza", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Cuentacontable As SqlParameter
            Get
                Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property CCOSTOS As SqlParameter
            Get
                ' Fixed-length Char of 20, unlike Cuentacontable, which has the same size but is
                ' VarChar.
                Return New SqlParameter("@CCOSTOS", SqlDbType.Char, 20)
            End Get
        End Property


	End Class

#Region "Parameter Names" 
    ''' <summary>
    ''' Database column names, used by the typed accessors, the SourceColumn bindings and the where
    ''' and aggregate parameters. The constant name matches the PropertyNames entry for the same
    ''' column, and that match is what the two lookup tables rely on.
    ''' </summary>
    Public Class ColumnNames
        
        Public Const Numero As String = "numero"
        Public Const Factura As String = "factura"
        Public Const Id As String = "id"
        Public Const Anulado As String = "anulado"
        Public Const Descripcion As String = "descripcion"
        Public Const Valor As String = "valor"
        Public Const Naturaleza As String = "naturaleza"
        Public Const Cuentacontable As String = "cuentacontable"
        ''' <summary>
        ''' The only column name given in uppercase. Lookups through the Hashtables are
        ''' case-sensitive, so the exact text matters.
        ''' </summary>
        Public Const CCOSTOS As String = "CCOSTOS"

        ''' <summary>
        ''' Builds its map on the first call and keeps it in a Shared field, so every later call
        ''' reuses it. For example, "valor" returns "Valor", but "Valor" is not a key and returns
        ''' Nothing, because Hashtable keys compare by case.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then

                ht = New Hashtable

                ht(Numero) = _nc_cxp2_2000.PropertyNames.Numero
                ht(Factura) = _nc_cxp2_2000.PropertyNames.Factura
                ht(Id) = _nc_cxp2_2000.PropertyNames.Id
                ht(Anulado) = _nc_cxp2_2000.PropertyNames.Anulado
                ht(Descripcion) = _nc_cxp2_2000.PropertyNames.Descripcion
                ht(Valor) = _nc_cxp2_2000.PropertyNames.Valor
                ht(Naturaleza) = _nc_cxp2_2000.PropertyNames.Naturaleza
                ht(Cuentacontable) = _nc_cxp2_2000.PropertyNames.Cuentacontable
                ht(CCOSTOS) = _nc_cxp2_2000.PropertyNames.CCOSTOS

            End If

            ' A Hashtable returns Nothing for a missing key, and CType of Nothing to String stays
            ' Nothing, so an unknown column name gives Nothing rather than an exception.
            Return CType(ht(columnName), String)

        End Function

        ''' <summary>
        ''' Shared across all instances. It is filled once by the first call to ToPropertyName and
        ''' never cleared.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing        
        
    End Class

    ''' <summary>
    ''' Names of the typed properties. ToColumnName maps them back to database column names, the
    ''' reverse of ColumnNames.ToPropertyName.
    ''' </summary>
    Public Class PropertyNames
        
        Public Const Numero As String = "Numero"
        Public Const Factura As String = "Factura"
        Public Const Id As String = "Id"
        Public Const Anulado As String = "Anulado"
        Public Const Descripcion As String = "Descripcion"
        Public Const Valor As String = "Valor"
        Public Const Naturaleza As String = "Naturaleza"
        Public Const Cuentacontable As String = "Cuentacontable"
        Public Const CCOSTOS As String = "CCOSTOS"

        ''' <summary>
        ''' Lazily builds the reverse map, for example "Numero" to "numero". A name not found in the
        ''' table, including an s_ name, returns Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = New Hashtable

                ht(Numero) = _nc_cxp2_2000.ColumnNames.Numero
                ht(Factura) = _nc_cxp2_2000.ColumnNames.Factura
                ht(Id) = _nc_cxp2_2000.ColumnNames.Id
                ht(Anulado) = _nc_cxp2_2000.ColumnNames.Anulado
                ht(Descripcion) = _nc_cxp2_2000.ColumnNames.Descripcion
                ht(Valor) = _nc_cxp2_2000.ColumnNames.Valor
                ht(Naturaleza) = _nc_cxp2_2000.ColumnNames.Naturaleza
                ht(Cuentacontable) = _nc_cxp2_2000.ColumnNames.Cuentacontable
                ht(CCOSTOS) = _nc_cxp2_2000.ColumnNames.CCOSTOS

            End If

            Return CType(ht(propertyName), String)

        End Function

        ''' <summary>
        ''' A separate Shared table from the one in ColumnNames, although it has the same name. Each
        ''' class fills its own table on first use.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing        
        
    End Class


    ''' <summary>
    ''' Names of the s_ string accessors, kept as constants only. No lookup table maps them to
    ''' columns or to the typed properties.
    ''' </summary>
    Public Class StringPropertyNames
        
        Public Const Numero As String = "s_Numero"
        Public Const Factura As String = "s_Factura"
        Public Const Id As String = "s_Id"
        Public Const Anulado As String = "s_Anulado"
        Public Const Descripcion As String = "s_Descripcion"
        Public Const Valor As String = "s_Valor"
        Public Const Naturaleza As String = "s_Naturaleza"
        Public Const Cuentacontable As String = "s_Cuentacontable"
        Public Const CCOSTOS As String = "s_CCOSTOS"


    End Class
#End Region		
	
End Class
