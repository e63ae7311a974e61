' Maps the empresas table onto a dOOdads SqlClientEntity. Typed and string-form properties read
' and write columns of the current row, LoadAll and LoadByPrimaryKey fill the entity through
' stored procedures, and the insert, update and delete commands bind procedure parameters to row
' columns for saving. Filtering and aggregation go through the lazily built Where and Aggregate
' helpers, whose column properties register a parameter on the entity's Query as soon as they are
' read. The two reset methods and FlushData clear those helpers' caches together with the Query's
' parameter lists. Nested name and parameter classes hold each column's spellings and SQL shape.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' MustInherit, so only a derived class can be created. The column properties and LoadByPrimaryKey
''' are Overridable, so that class can intercept single columns or the key lookup while the save
''' commands and query helpers stay shared.
''' </summary>
Public MustInherit Class _empresas
    Inherits SqlClientEntity

    ''' <summary>
    ''' Points the base class at the empresas table, both as the source for dynamic queries and as
    ''' the mapping name, before any load, query or save can run on the instance.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "empresas"
        Me.MappingName = "empresas"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Filter builder handed out by the entity's Where property. For each of the 30 columns it
    ''' offers two routes: a cached property, which creates a WhereParameter once and then keeps
    ''' returning that same object, and an uncached route through TearOff. Either way the parameter
    ''' is registered on the owning entity's Query when it is created, so reading a property is what
    ''' adds the condition.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The owning entity is kept so that every parameter created by this clause or its tear-off
        ''' is added to that entity's Query and to no other.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "TearOff's"
        ''' <summary>
        ''' Uncached factory: every property read builds a new equality WhereParameter from
        ''' ColumnNames and Parameters and appends it to the query. Use it to put more than one
        ''' condition on one column, because the cached properties of WhereClause return the same
        ''' object every time. For example, two reads of TearOff.Nit put two separate conditions on
        ''' the nit column.
        ''' </summary>
        Public Class TearOffWhereParameter

            ''' <summary>
            ''' Reaches the entity through the clause's private _entity, which a nested class may
            ''' read, so every tear-off condition lands on the same query as the cached ones.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub

            ''' <summary>
            ''' Condition on the key column CODIGO_EMP, using the Char(2) parameter shape. The
            ''' comparison starts as Equal.
            ''' </summary>
            Public ReadOnly Property CODIGO_EMP() As WhereParameter
                Get
                    ' Built from the database spelling in ColumnNames and a SqlParameter that
                    ' Parameters creates anew on each read, so no two conditions share one
                    ' SqlParameter object.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO_EMP, Parameters.CODIGO_EMP, WhereParameter.Operand.Equal)
                    ' Registration happens inside the getter, so even a read whose result is
                    ' ignored leaves a condition in the query. Only FlushWhereParameters, called
                    ' from WhereClauseReset, removes it.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    ' The caller gets the very object that was registered, so assigning its value
                    ' afterwards changes the condition already in the query rather than a copy.
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the column spelled 'nombre' in the database, shaped as Char(60). The
            ''' lower-case spelling from ColumnNames, not the property name, is what names the
            ''' column.
            ''' </summary>
            Public ReadOnly Property Nombre() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Nombre, Parameters.Nombre, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'nit' with a Char(20) parameter. Reading this twice adds two nit
            ''' conditions, and the query keeps both.
            ''' </summary>
            Public ReadOnly Property Nit() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'direccion', shaped Char(60), the same width as nombre.
            ''' </summary>
            Public ReadOnly Property Direccion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Direccion, Parameters.Direccion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'empresapyg' with a Char(40) parameter.
            ''' </summary>
            Public ReadOnly Property Empresapyg() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Empresapyg, Parameters.Empresapyg, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'grancontribuyente', the first of the integer columns, so its value
            ''' travels through an Int parameter rather than a character one.
            ''' </summary>
            Public ReadOnly Property Grancontribuyente() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Grancontribuyente, Parameters.Grancontribuyente, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Int column 'retieneica'.
            ''' </summary>
            Public ReadOnly Property Retieneica() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Retieneica, Parameters.Retieneica, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Int column 'autoretenedor'.
            ''' </summary>
            Public ReadOnly Property Autoretenedor() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Autoretenedor, Parameters.Autoretenedor, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'actualizacion_pyg', one of the four Decimal columns. The parameter
            ''' shape fixes only the Decimal type, with no precision or scale.
            ''' </summary>
            Public ReadOnly Property Actualizacion_pyg() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Actualizacion_pyg, Parameters.Actualizacion_pyg, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Int column 'actualizar_pos'. This is a separate column from the
            ''' Decimal actualizacion_pyg just above, despite the similar spelling.
            ''' </summary>
            Public ReadOnly Property Actualizar_pos() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Actualizar_pos, Parameters.Actualizar_pos, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'tempario_default', shaped Char(20) like nit.
            ''' </summary>
            Public ReadOnly Property Tempario_default() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Tempario_default, Parameters.Tempario_default, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'dsn' with a Char(30) parameter.
            ''' </summary>
            Public ReadOnly Property Dsn() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Dsn, Parameters.Dsn, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Decimal column 'ubicacion'. It is compared with Equal like every
            ''' other column until the caller changes the returned parameter.
            ''' </summary>
            Public ReadOnly Property Ubicacion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Ubicacion, Parameters.Ubicacion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Decimal column 'pais'.
            ''' </summary>
            Public ReadOnly Property Pais() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Pais, Parameters.Pais, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Decimal column 'motor', the last of the four Decimal columns.
            ''' </summary>
            Public ReadOnly Property Motor() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Motor, Parameters.Motor, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'proveedor', the first of five consecutive columns shaped Char(15).
            ''' </summary>
            Public ReadOnly Property Proveedor() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Proveedor, Parameters.Proveedor, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'seguridadintegrada', shaped Char(15). The matching entity property is
            ''' a String, so the compared value is text.
            ''' </summary>
            Public ReadOnly Property Seguridadintegrada() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Seguridadintegrada, Parameters.Seguridadintegrada, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'seguridadpersistente', shaped Char(15) and also a String column.
            ''' </summary>
            Public ReadOnly Property Seguridadpersistente() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Seguridadpersistente, Parameters.Seguridadpersistente, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'loginbd', shaped Char(15).
            ''' </summary>
            Public ReadOnly Property Loginbd() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Loginbd, Parameters.Loginbd, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'passwordbd', the last of the Char(15) columns.
            ''' </summary>
            Public ReadOnly Property Passwordbd() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Passwordbd, Parameters.Passwordbd, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Int column 'despachos'.
            ''' </summary>
            Public ReadOnly Property Despachos() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Despachos, Parameters.Despachos, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Int column 'actualizacioncostomercancia'.
            ''' </summary>
            Public ReadOnly Property Actualizacioncostomercancia() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Actualizacioncostomercancia, Parameters.Actualizacioncostomercancia, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'actividadEconomica', shaped Char(4). This database spelling keeps an
            ''' inner capital E, and that exact spelling is what is passed here.
            ''' </summary>
            Public ReadOnly Property ActividadEconomica() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ActividadEconomica, Parameters.ActividadEconomica, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'cod_departamento' with a Char(5) parameter.
            ''' </summary>
            Public ReadOnly Property Cod_departamento() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cod_departamento, Parameters.Cod_departamento, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'email', the only column whose parameter is VarChar (length 40) rather
            ''' than Char.
            ''' </summary>
            Public ReadOnly Property Email() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Email, Parameters.Email, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Int column 'wspedidosclientes'.
            ''' </summary>
            Public ReadOnly Property Wspedidosclientes() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Wspedidosclientes, Parameters.Wspedidosclientes, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Int column 'wsordenescompras'.
            ''' </summary>
            Public ReadOnly Property Wsordenescompras() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Wsordenescompras, Parameters.Wsordenescompras, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on 'PBVCompras', an Int column whose database name keeps the same capitals
            ''' as the property.
            ''' </summary>
            Public ReadOnly Property PBVCompras() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PBVCompras, Parameters.PBVCompras, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Int column 'carteraclientesfacturacion'.
            ''' </summary>
            Public ReadOnly Property Carteraclientesfacturacion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Carteraclientesfacturacion, Parameters.Carteraclientesfacturacion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Condition on the Int column 'enviarfacturacioncartera', the last of the 30 columns.
            ''' </summary>
            Public ReadOnly Property Enviarfacturacioncartera() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Enviarfacturacioncartera, Parameters.Enviarfacturacioncartera, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Set only in the constructor, so a tear-off stays bound to one clause, and through it
            ''' to one entity, for its whole life.
            ''' </summary>
            Private _clause As WhereClause
        End Class
#End Region

        ''' <summary>
        ''' Cached route: the first read takes a parameter from TearOff, which registers it, and
        ''' later reads return that same object. For example, reading Where.CODIGO_EMP, setting its
        ''' value, then reading it again to change the value still leaves exactly one CODIGO_EMP
        ''' condition in the query.
        ''' </summary>
        Public ReadOnly Property CODIGO_EMP() As WhereParameter
            Get
                ' Nothing means this clause has not yet put a CODIGO_EMP condition in the query,
                ' either because this is the first use or because WhereClauseReset ran.
                If _CODIGO_EMP_W Is Nothing Then
                    _CODIGO_EMP_W = TearOff.CODIGO_EMP
                End If
                Return _CODIGO_EMP_W
            End Get
        End Property

        ''' <summary>
        ''' Same cache pattern for nombre. Mixing this with TearOff.Nombre gives one cached
        ''' condition plus one more for each tear-off read.
        ''' </summary>
        Public ReadOnly Property Nombre() As WhereParameter
            Get
                If _Nombre_W Is Nothing Then
                    _Nombre_W = TearOff.Nombre
                End If
                Return _Nombre_W
            End Get
        End Property

        ''' <summary>
        ''' Cached nit condition. Once it is created, further reads here never add another nit
        ''' condition until WhereClauseReset clears the slot.
        ''' </summary>
        Public ReadOnly Property Nit() As WhereParameter
            Get
                If _Nit_W Is Nothing Then
                    _Nit_W = TearOff.Nit
                End If
                Return _Nit_W
            End Get
        End Property

        Public ReadOnly Property Direccion() As WhereParameter
            Get
                If _Direccion_W Is Nothing Then
                    _Direccion_W = TearOff.Direccion
                End If
                Return _Direccion_W
            End Get
        End Property

        Public ReadOnly Property Empresapyg() As WhereParameter
            Get
                If _Empresapyg_W Is Nothing Then
                    _Empresapyg_W = TearOff.Empresapyg
                End If
                Return _Empresapyg_W
            End Get
        End Property

        ''' <summary>
        ''' Cached condition on an Int column. The object comes from the tear-off, so it also starts
        ''' with the Equal operand.
        ''' </summary>
        Public ReadOnly Property Grancontribuyente() As WhereParameter
            Get
                If _Grancontribuyente_W Is Nothing Then
                    _Grancontribuyente_W = TearOff.Grancontribuyente
                End If
                Return _Grancontribuyente_W
            End Get
        End Property

        Public ReadOnly Property Retieneica() As WhereParameter
            Get
                If _Retieneica_W Is Nothing Then
                    _Retieneica_W = TearOff.Retieneica
                End If
                Return _Retieneica_W
            End Get
        End Property

        Public ReadOnly Property Autoretenedor() As WhereParameter
            Get
                If _Autoretenedor_W Is Nothing Then
                    _Autoretenedor_W = TearOff.Autoretenedor
                End If
                Return _Autoretenedor_W
            End Get
        End Property

        ''' <summary>
        ''' Cached condition on the Decimal column actualizacion_pyg. Its comparison value should be
        ''' a Decimal to match the parameter shape.
        ''' </summary>
        Public ReadOnly Property Actualizacion_pyg() As WhereParameter
            Get
                If _Actualizacion_pyg_W Is Nothing Then
                    _Actualizacion_pyg_W = TearOff.Actualizacion_pyg
                End If
                Return _Actualizacion_pyg_W
            End Get
        End Property

        Public ReadOnly Property Actualizar_pos() As WhereParameter
            Get
                If _Actualizar_pos_W Is Nothing Then
                    _Actualizar_pos_W = TearOff.Actualizar_pos
                End If
                Return _Actualizar_pos_W
            End Get
        End Property

        Public ReadOnly Property Tempario_default() As WhereParameter
            Get
                If _Tempario_default_W Is Nothing Then
                    _Tempario_default_W = TearOff.Tempario_default
                End If
                Return _Tempario_default_W
            End Get
        End Property

        ''' <summary>
        ''' Cached dsn condition. Each property fills only its own slot, so reading Dsn never
        ''' touches the cache of another column.
        ''' </summary>
        Public ReadOnly Property Dsn() As WhereParameter
            Get
                If _Dsn_W Is Nothing Then
                    _Dsn_W = TearOff.Dsn
                End If
                Return _Dsn_W
            End Get
        End Property

        Public ReadOnly Property Ubicacion() As WhereParameter
            Get
                If _Ubicacion_W Is Nothing Then
                    _Ubicacion_W = TearOff.Ubicacion
                End If
                Return _Ubicacion_W
            End Get
        End Property

        Public ReadOnly Property Pais() As WhereParameter
            Get
                If _Pais_W Is Nothing Then
                    _Pais_W = TearOff.Pais
                End If
                Return _Pais_W
            End Get
        End Property

        Public ReadOnly Property Motor() As WhereParameter
            Get
                If _Motor_W Is Nothing Then
                    _Motor_W = TearOff.Motor
                End If
                Return _Motor_W
            End Get
        End Property

        Public ReadOnly Property Proveedor() As WhereParameter
            Get
                If _Proveedor_W Is Nothing Then
                    _Proveedor_W = TearOff.Proveedor
                End If
                Return _Proveedor_W
            End Get
        End Property

        ''' <summary>
        ''' Cached condition for seguridadintegrada. Its slot is independent of the neighbouring
        ''' seguridadpersistente slot even though both columns share the Char(15) shape.
        ''' </summary>
        Public ReadOnly Property Seguridadintegrada() As WhereParameter
            Get
                If _Seguridadintegrada_W Is Nothing Then
                    _Seguridadintegrada_W = TearOff.Seguridadintegrada
                End If
                Return _Seguridadintegrada_W
            End Get
        End Property

        Public ReadOnly Property Seguridadpersistente() As WhereParameter
            Get
                If _Seguridadpersistente_W Is Nothing Then
                    _Seguridadpersistente_W = TearOff.Seguridadpersistente
                End If
                Return _Seguridadpersistente_W
            End Get
        End Property

        Public ReadOnly Property Loginbd() As WhereParameter
            Get
                If _Loginbd_W Is Nothing Then
                    _Loginbd_W = TearOff.Loginbd
                End If
                Return _Loginbd_W
            End Get
        End Property

        Public ReadOnly Property Passwordbd() As WhereParameter
            Get
                If _Passwordbd_W Is Nothing Then
                    _Passwordbd_W = TearOff.Passwordbd
                End If
                Return _Passwordbd_W
            End Get
        End Property

        Public ReadOnly Property Despachos() As WhereParameter
            Get
                If _Despachos_W Is Nothing Then
                    _Despachos_W = TearOff.Despachos
                End If
                Return _Despachos_W
            End Get
        End Property

        Public ReadOnly Property Actualizacioncostomercancia() As WhereParameter
            Get
                If _Actualizacioncostomercancia_W Is Nothing Then
                    _Actualizacioncostomercancia_W = TearOff.Actualizacioncostomercancia
                End If
                Return _Actualizacioncostomercancia_W
            End Get
        End Property

        ''' <summary>
        ''' Cached condition for the column spelled 'actividadEconomica'.
        ''' </summary>
        Public ReadOnly Property ActividadEconomica() As WhereParameter
            Get
                If _ActividadEconomica_W Is Nothing Then
                    _ActividadEconomica_W = TearOff.ActividadEconomica
                End If
                Return _ActividadEconomica_W
            End Get
        End Property

        Public ReadOnly Property Cod_departamento() As WhereParameter
            Get
                If _Cod_departamento_W Is Nothing Then
                    _Cod_departamento_W = TearOff.Cod_departamento
                End If
                Return _Cod_departamento_W
            End Get
        End Property

        ''' <summary>
        ''' Cached email condition, bound to the VarChar(40) shape.
        ''' </summary>
        Public ReadOnly Property Email() As WhereParameter
            Get
                If _Email_W Is Nothing Then
                    _Email_W = TearOff.Email
                End If
                Return _Email_W
            End Get
        End Property

        Public ReadOnly Property Wspedidosclientes() As WhereParameter
            Get
                If _Wspedidosclientes_W Is Nothing Then
                    _Wspedidosclientes_W = TearOff.Wspedidosclientes
                End If
                Return _Wspedidosclientes_W
            End Get
        End Property

        Public ReadOnly Property Wsordenescompras() As WhereParameter
            Get
                If _Wsordenescompras_W Is Nothing Then
                    _Wsordenescompras_W = TearOff.Wsordenescompras
                End If
                Return _Wsordenescompras_W
            End Get
        End Property

        Public ReadOnly Property PBVCompras() As WhereParameter
            Get
                If _PBVCompras_W Is Nothing Then
                    _PBVCompras_W = TearOff.PBVCompras
                End If
                Return _PBVCompras_W
            End Get
        End Property

        Public ReadOnly Property Carteraclientesfacturacion() As WhereParameter
            Get
                If _Carteraclientesfacturacion_W Is Nothing Then
                    _Carteraclientesfacturacion_W = TearOff.Carteraclientesfacturacion
                End If
                Return _Carteraclientesfacturacion_W
            End Get
        End Property

        ''' <summary>
        ''' Last cached where property. Each column has its own property here, a cache field, a
        ''' reset line and a tear-off entry, and all four must stay in step for the pattern to hold.
        ''' </summary>
        Public ReadOnly Property Enviarfacturacioncartera() As WhereParameter
            Get
                If _Enviarfacturacioncartera_W Is Nothing Then
                    _Enviarfacturacioncartera_W = TearOff.Enviarfacturacioncartera
                End If
                Return _Enviarfacturacioncartera_W
            End Get
        End Property

        ''' <summary>
        ''' One cache slot per column, all starting at Nothing. A slot is filled by its property's
        ''' first read and emptied only by WhereClauseReset, so a filled slot means its parameter
        ''' was registered after the last reset.
        ''' </summary>
        Private _CODIGO_EMP_W As WhereParameter = Nothing
        Private _Nombre_W As WhereParameter = Nothing
        Private _Nit_W As WhereParameter = Nothing
        Private _Direccion_W As WhereParameter = Nothing
        Private _Empresapyg_W As WhereParameter = Nothing
        Private _Grancontribuyente_W As WhereParameter = Nothing
        Private _Retieneica_W As WhereParameter = Nothing
        Private _Autoretenedor_W As WhereParameter = Nothing
        Private _Actualizacion_pyg_W As WhereParameter = Nothing
        Private _Actualizar_pos_W As WhereParameter = Nothing
        Private _Tempario_default_W As WhereParameter = Nothing
        Private _Dsn_W As WhereParameter = Nothing
        Private _Ubicacion_W As WhereParameter = Nothing
        Private _Pais_W As WhereParameter = Nothing
        Private _Motor_W As WhereParameter = Nothing
        Private _Proveedor_W As WhereParameter = Nothing
        Private _Seguridadintegrada_W As WhereParameter = Nothing
        Private _Seguridadpersistente_W As WhereParameter = Nothing
        Private _Loginbd_W As WhereParameter = Nothing
        Private _Passwordbd_W As WhereParameter = Nothing
        Private _Despachos_W As WhereParameter = Nothing
        Private _Actualizacioncostomercancia_W As WhereParameter = Nothing
        Private _ActividadEconomica_W As WhereParameter = Nothing
        Private _Cod_departamento_W As WhereParameter = Nothing
        Private _Email_W As WhereParameter = Nothing
        Private _Wspedidosclientes_W As WhereParameter = Nothing
        Private _Wsordenescompras_W As WhereParameter = Nothing
        Private _PBVCompras_W As WhereParameter = Nothing
        Private _Carteraclientesfacturacion_W As WhereParameter = Nothing
        Private _Enviarfacturacioncartera_W As WhereParameter = Nothing

#Region "TearOff's"
        ''' <summary>
        ''' Created once per clause and reused. The tear-off holds no parameters itself, so caching
        ''' it only saves allocations, and each of its property reads still adds a new condition.
        ''' </summary>
        Public ReadOnly Property TearOff() As WhereClause.TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    ' The tear-off is given this clause, which is how its parameters reach the
                    ' same entity's Query.
                    _tearOff = New WhereClause.TearOffWhereParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

        Private _tearOff As WhereClause.TearOffWhereParameter
#End Region

        ''' <summary>
        ''' Clears the 30 cache slots and then the Query's where list, so the next read of any
        ''' column property starts a fresh condition. Conditions made through TearOff are never
        ''' cached, but the final flush removes them as well.
        ''' </summary>
        Public Sub WhereClauseReset()
            ' CODIGO_EMP
            Me._CODIGO_EMP_W = Nothing
            ' Nombre
            Me._Nombre_W = Nothing
            ' Nit
            Me._Nit_W = Nothing
            ' Direccion
            Me._Direccion_W = Nothing
            ' Empresapyg
            Me._Empresapyg_W = Nothing
            ' Grancontribuyente
            Me._Grancontribuyente_W = Nothing
            ' Retieneica
            Me._Retieneica_W = Nothing
            ' Autoretenedor
            Me._Autoretenedor_W = Nothing
            ' Actualizacion_pyg
            Me._Actualizacion_pyg_W = Nothing
            ' Actualizar_pos
            Me._Actualizar_pos_W = Nothing
            ' Tempario_default
            Me._Tempario_default_W = Nothing
            ' Dsn
            Me._Dsn_W = Nothing
            ' Ubicacion
            Me._Ubicacion_W = Nothing
            ' Pais
            Me._Pais_W = Nothing
            ' Motor
            Me._Motor_W = Nothing
            ' Proveedor
            Me._Proveedor_W = Nothing
            ' Seguridadintegrada
            Me._Seguridadintegrada_W = Nothing
            ' Seguridadpersistente
            Me._Seguridadpersistente_W = Nothing
            ' Loginbd
            Me._Loginbd_W = Nothing
            ' Passwordbd
            Me._Passwordbd_W = Nothing
            ' Despachos
            Me._Despachos_W = Nothing
            ' Actualizacioncostomercancia
            Me._Actualizacioncostomercancia_W = Nothing
            ' ActividadEconomica
            Me._ActividadEconomica_W = Nothing
            ' Cod_departamento
            Me._Cod_departamento_W = Nothing
            ' Email
            Me._Email_W = Nothing
            ' Wspedidosclientes
            Me._Wspedidosclientes_W = Nothing
            ' Wsordenescompras
            Me._Wsordenescompras_W = Nothing
            ' PBVCompras
            Me._PBVCompras_W = Nothing
            ' Carteraclientesfacturacion
            Me._Carteraclientesfacturacion_W = Nothing
            ' Enviarfacturacioncartera
            Me._Enviarfacturacioncartera_W = Nothing

            ' Both halves are needed. Clearing only the slots would leave old conditions in the
            ' query beside the new ones. Flushing only the query would leave cached parameters
            ' that no longer take part in it, so values set on them would have no effect.
            Me._entity.Query.FlushWhereParameters()

        End Sub

        ''' <summary>
        ''' Owning entity, set once in the constructor. Every parameter of this clause is registered
        ''' on, and flushed from, this entity's Query.
        ''' </summary>
        Private _entity As BusinessEntity
    End Class
#End Region

    ''' <summary>
    ''' Aggregate counterpart of WhereClause, handed out by the entity's Aggregate property. Column
    ''' properties create AggregateParameter objects from ColumnNames and Parameters and register
    ''' each on the owning entity's Query with AddAggregateParameter. Cached properties give one
    ''' parameter per column, while TearOff gives a new one on each read.
    ''' </summary>
    Public Class AggregateClause

        ''' <summary>
        ''' The owning entity is kept so the tear-off can reach its Query through this clause.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Uncached aggregate factory. Each read builds an AggregateParameter, which takes no
        ''' operand unlike the where side, and adds it to the query, so two reads of one column give
        ''' two aggregate entries.
        ''' </summary>
        Public Class TearOffAggregateParameter

            ''' <summary>
            ''' Bound to one clause for life, as with the where tear-off.
            ''' </summary>
            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

            ''' <summary>
            ''' Aggregate entry for CODIGO_EMP, using the Char(2) parameter shape.
            ''' </summary>
            Public ReadOnly Property CODIGO_EMP() As AggregateParameter
                Get
                    ' Built from the same column spelling and parameter shape that the where side
                    ' uses for this column.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO_EMP, Parameters.CODIGO_EMP)
                    ' As on the where side, registration happens in the getter, so discarded reads
                    ' still add entries until AggregateClauseReset flushes them.
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    ' Returns the registered object itself, so later changes to it affect the
                    ' entry already in the query.
                    Return where
                End Get
            End Property

            Public ReadOnly Property Nombre() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nombre, Parameters.Nombre)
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

            Public ReadOnly Property Direccion() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Direccion, Parameters.Direccion)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Empresapyg() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Empresapyg, Parameters.Empresapyg)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Aggregate entry on the Int column grancontribuyente.
            ''' </summary>
            Public ReadOnly Property Grancontribuyente() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Grancontribuyente, Parameters.Grancontribuyente)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Retieneica() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Retieneica, Parameters.Retieneica)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Autoretenedor() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Autoretenedor, Parameters.Autoretenedor)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Aggregate entry on the Decimal column actualizacion_pyg.
            ''' </summary>
            Public ReadOnly Property Actualizacion_pyg() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Actualizacion_pyg, Parameters.Actualizacion_pyg)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Actualizar_pos() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Actualizar_pos, Parameters.Actualizar_pos)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Tempario_default() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tempario_default, Parameters.Tempario_default)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Dsn() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Dsn, Parameters.Dsn)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Aggregate entry on the Decimal column ubicacion.
            ''' </summary>
            Public ReadOnly Property Ubicacion() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ubicacion, Parameters.Ubicacion)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Pais() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Pais, Parameters.Pais)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Motor() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Motor, Parameters.Motor)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Proveedor() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Proveedor, Parameters.Proveedor)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Seguridadintegrada() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Seguridadintegrada, Parameters.Seguridadintegrada)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Seguridadpersistente() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Seguridadpersistente, Parameters.Seguridadpersistente)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Loginbd() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Loginbd, Parameters.Loginbd)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Passwordbd() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Passwordbd, Parameters.Passwordbd)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Despachos() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Despachos, Parameters.Despachos)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Actualizacioncostomercancia() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Actualizacioncostomercancia, Parameters.Actualizacioncostomercancia)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ActividadEconomica() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ActividadEconomica, Parameters.ActividadEconomica)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cod_departamento() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cod_departamento, Parameters.Cod_departamento)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Aggregate entry on email, using the VarChar(40) shape.
            ''' </summary>
            Public ReadOnly Property Email() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Email, Parameters.Email)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Wspedidosclientes() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Wspedidosclientes, Parameters.Wspedidosclientes)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Wsordenescompras() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Wsordenescompras, Parameters.Wsordenescompras)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PBVCompras() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PBVCompras, Parameters.PBVCompras)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Carteraclientesfacturacion() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Carteraclientesfacturacion, Parameters.Carteraclientesfacturacion)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Last aggregate tear-off, for the Int column enviarfacturacioncartera.
            ''' </summary>
            Public ReadOnly Property Enviarfacturacioncartera() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Enviarfacturacioncartera, Parameters.Enviarfacturacioncartera)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Set only in the constructor.
            ''' </summary>
            Private _clause As AggregateClause
        End Class
#End Region

        ''' <summary>
        ''' Cached aggregate entry for CODIGO_EMP. It is created and registered on the first read
        ''' through TearOff, and the same object is returned until AggregateClauseReset.
        ''' </summary>
        Public ReadOnly Property CODIGO_EMP() As AggregateParameter
            Get
                ' Nothing until the first read, and again after AggregateClauseReset.
                If _CODIGO_EMP_W Is Nothing Then
                    _CODIGO_EMP_W = TearOff.CODIGO_EMP
                End If
                Return _CODIGO_EMP_W
            End Get
        End Property

        ''' <summary>
        ''' Same cache pattern for nombre. A TearOff.Nombre read beside it adds a second,
        ''' independent entry.
        ''' </summary>
        Public ReadOnly Property Nombre() As AggregateParameter
            Get
                If _Nombre_W Is Nothing Then
                    _Nombre_W = TearOff.Nombre
                End If
                Return _Nombre_W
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

        Public ReadOnly Property Direccion() As AggregateParameter
            Get
                If _Direccion_W Is Nothing Then
                    _Direccion_W = TearOff.Direccion
                End If
                Return _Direccion_W
            End Get
        End Property

        Public ReadOnly Property Empresapyg() As AggregateParameter
            Get
                If _Empresapyg_W Is Nothing Then
                    _Empresapyg_W = TearOff.Empresapyg
                End If
                Return _Empresapyg_W
            End Get
        End Property

        Public ReadOnly Property Grancontribuyente() As AggregateParameter
            Get
                If _Grancontribuyente_W Is Nothing Then
                    _Grancontribuyente_W = TearOff.Grancontribuyente
                End If
                Return _Grancontribuyente_W
            End Get
        End Property

        Public ReadOnly Property Retieneica() As AggregateParameter
            Get
                If _Retieneica_W Is Nothing Then
                    _Retieneica_W = TearOff.Retieneica
                End If
                Return _Retieneica_W
            End Get
        End Property

        Public ReadOnly Property Autoretenedor() As AggregateParameter
            Get
                If _Autoretenedor_W Is Nothing Then
                    _Autoretenedor_W = TearOff.Autoretenedor
                End If
                Return _Autoretenedor_W
            End Get
        End Property

        Public ReadOnly Property Actualizacion_pyg() As AggregateParameter
            Get
                If _Actualizacion_pyg_W Is Nothing Then
                    _Actualizacion_pyg_W = TearOff.Actualizacion_pyg
                End If
                Return _Actualizacion_pyg_W
            End Get
        End Property

        Public ReadOnly Property Actualizar_pos() As AggregateParameter
            Get
                If _Actualizar_pos_W Is Nothing Then
                    _Actualizar_pos_W = TearOff.Actualizar_pos
                End If
                Return _Actualizar_pos_W
            End Get
        End Property

        Public ReadOnly Property Tempario_default() As AggregateParameter
            Get
                If _Tempario_default_W Is Nothing Then
                    _Tempario_default_W = TearOff.Tempario_default
                End If
                Return _Tempario_default_W
            End Get
        End Property

        ''' <summary>
        ''' Cached aggregate entry for dsn. Like every slot here, it is separate from the where slot
        ''' of the same name.
        ''' </summary>
        Public ReadOnly Property Dsn() As AggregateParameter
            Get
                If _Dsn_W Is Nothing Then
                    _Dsn_W = TearOff.Dsn
                End If
                Return _Dsn_W
            End Get
        End Property

        Public ReadOnly Property Ubicacion() As AggregateParameter
            Get
                If _Ubicacion_W Is Nothing Then
                    _Ubicacion_W = TearOff.Ubicacion
                End If
                Return _Ubicacion_W
            End Get
        End Property

        Public ReadOnly Property Pais() As AggregateParameter
            Get
                If _Pais_W Is Nothing Then
                    _Pais_W = TearOff.Pais
                End If
                Return _Pais_W
            End Get
        End Property

        Public ReadOnly Property Motor() As AggregateParameter
            Get
                If _Motor_W Is Nothing Then
                    _Motor_W = TearOff.Motor
                End If
                Return _Motor_W
            End Get
        End Property

        Public ReadOnly Property Proveedor() As AggregateParameter
            Get
                If _Proveedor_W Is Nothing Then
                    _Proveedor_W = TearOff.Proveedor
                End If
                Return _Proveedor_W
            End Get
        End Property

        Public ReadOnly Property Seguridadintegrada() As AggregateParameter
            Get
                If _Seguridadintegrada_W Is Nothing Then
                    _Seguridadintegrada_W = TearOff.Seguridadintegrada
                End If
                Return _Seguridadintegrada_W
            End Get
        End Property

        Public ReadOnly Property Seguridadpersistente() As AggregateParameter
            Get
                If _Seguridadpersistente_W Is Nothing Then
                    _Seguridadpersistente_W = TearOff.Seguridadpersistente
                End If
                Return _Seguridadpersistente_W
            End Get
        End Property

        Public ReadOnly Property Loginbd() As AggregateParameter
            Get
                If _Loginbd_W Is Nothing Then
                    _Loginbd_W = TearOff.Loginbd
                End If
                Return _Loginbd_W
            End Get
        End Property

        Public ReadOnly Property Passwordbd() As AggregateParameter
            Get
                If _Passwordbd_W Is Nothing Then
                    _Passwordbd_W = TearOff.Passwordbd
                End If
                Return _Passwordbd_W
            End Get
        End Property

        Public ReadOnly Property Despachos() As AggregateParameter
            Get
                If _Despachos_W Is Nothing Then
                    _Despachos_W = TearOff.Despachos
                End If
                Return _Despachos_W
            End Get
        End Property

        Public ReadOnly Property Actualizacioncostomercancia() As AggregateParameter
            Get
                If _Actualizacioncostomercancia_W Is Nothing Then
                    _Actualizacioncostomercancia_W = TearOff.Actualizacioncostomercancia
                End If
                Return _Actualizacioncostomercancia_W
            End Get
        End Property

        Public ReadOnly Property ActividadEconomica() As AggregateParameter
            Get
                If _ActividadEconomica_W Is Nothing Then
                    _ActividadEconomica_W = TearOff.ActividadEconomica
                End If
                Return _ActividadEconomica_W
            End Get
        End Property

        Public ReadOnly Property Cod_departamento() As AggregateParameter
            Get
                If _Cod_departamento_W Is Nothing Then
                    _Cod_departamento_W = TearOff.Cod_departamento
                End If
                Return _Cod_departamento_W
            End Get
        End Property

        Public ReadOnly Property Email() As AggregateParameter
            Get
                If _Email_W Is Nothing Then
                    _Email_W = TearOff.Email
                End If
                Return _Email_W
            End Get
        End Property

        Public ReadOnly Property Wspedidosclientes() As AggregateParameter
            Get
                If _Wspedidosclientes_W Is Nothing Then
                    _Wspedidosclientes_W = TearOff.Wspedidosclientes
                End If
                Return _Wspedidosclientes_W
            End Get
        End Property

        Public ReadOnly Property Wsordenescompras() As AggregateParameter
            Get
                If _Wsordenescompras_W Is Nothing Then
                    _Wsordenescompras_W = TearOff.Wsordenescompras
                End If
                Return _Wsordenescompras_W
            End Get
        End Property

        Public ReadOnly Property PBVCompras() As AggregateParameter
            Get
                If _PBVCompras_W Is Nothing Then
                    _PBVCompras_W = TearOff.PBVCompras
                End If
                Return _PBVCompras_W
            End Get
        End Property

        Public ReadOnly Property Carteraclientesfacturacion() As AggregateParameter
            Get
                If _Carteraclientesfacturacion_W Is Nothing Then
                    _Carteraclientesfacturacion_W = TearOff.Carteraclientesfacturacion
                End If
                Return _Carteraclientesfacturacion_W
            End Get
        End Property

        ''' <summary>
        ''' Last cached aggregate property.
        ''' </summary>
        Public ReadOnly Property Enviarfacturacioncartera() As AggregateParameter
            Get
                If _Enviarfacturacioncartera_W Is Nothing Then
                    _Enviarfacturacioncartera_W = TearOff.Enviarfacturacioncartera
                End If
                Return _Enviarfacturacioncartera_W
            End Get
        End Property

        ''' <summary>
        ''' Aggregate cache slots. They are separate from the same-named where slots in WhereClause,
        ''' so resetting one clause leaves the other clause's parameters in place.
        ''' </summary>
        Private _CODIGO_EMP_W As AggregateParameter = Nothing
        Private _Nombre_W As AggregateParameter = Nothing
        Private _Nit_W As AggregateParameter = Nothing
        Private _Direccion_W As AggregateParameter = Nothing
        Private _Empresapyg_W As AggregateParameter = Nothing
        Private _Grancontribuyente_W As AggregateParameter = Nothing
        Private _Retieneica_W As AggregateParameter = Nothing
        Private _Autoretenedor_W As AggregateParameter = Nothing
        Private _Actualizacion_pyg_W As AggregateParameter = Nothing
        Private _Actualizar_pos_W As AggregateParameter = Nothing
        Private _Tempario_default_W As AggregateParameter = Nothing
        Private _Dsn_W As AggregateParameter = Nothing
        Private _Ubicacion_W As AggregateParameter = Nothing
        Private _Pais_W As AggregateParameter = Nothing
        Private _Motor_W As AggregateParameter = Nothing
        Private _Proveedor_W As AggregateParameter = Nothing
        Private _Seguridadintegrada_W As AggregateParameter = Nothing
        Private _Seguridadpersistente_W As AggregateParameter = Nothing
        Private _Loginbd_W As AggregateParameter = Nothing
        Private _Passwordbd_W As AggregateParameter = Nothing
        Private _Despachos_W As AggregateParameter = Nothing
        Private _Actualizacioncostomercancia_W As AggregateParameter = Nothing
        Private _ActividadEconomica_W As AggregateParameter = Nothing
        Private _Cod_departamento_W As AggregateParameter = Nothing
        Private _Email_W As AggregateParameter = Nothing
        Private _Wspedidosclientes_W As AggregateParameter = Nothing
        Private _Wsordenescompras_W As AggregateParameter = Nothing
        Private _PBVCompras_W As AggregateParameter = Nothing
        Private _Carteraclientesfacturacion_W As AggregateParameter = Nothing
        Private _Enviarfacturacioncartera_W As AggregateParameter = Nothing

#Region "TearOff's"
        ''' <summary>
        ''' Created once per aggregate clause and reused. Only its property reads add entries.
        ''' </summary>
        Public ReadOnly Property TearOff() As AggregateClause.TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New AggregateClause.TearOffAggregateParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

        Private _tearOff As AggregateClause.TearOffAggregateParameter
#End Region

        ''' <summary>
        ''' Clears every aggregate cache slot, then the Query's aggregate list. Where conditions are
        ''' not touched, so filters survive an aggregate reset.
        ''' </summary>
        Public Sub AggregateClauseReset()
            ' CODIGO_EMP
            Me._CODIGO_EMP_W = Nothing
            ' Nombre
            Me._Nombre_W = Nothing
            ' Nit
            Me._Nit_W = Nothing
            ' Direccion
            Me._Direccion_W = Nothing
            ' Empresapyg
            Me._Empresapyg_W = Nothing
            ' Grancontribuyente
            Me._Grancontribuyente_W = Nothing
            ' Retieneica
            Me._Retieneica_W = Nothing
            ' Autoretenedor
            Me._Autoretenedor_W = Nothing
            ' Actualizacion_pyg
            Me._Actualizacion_pyg_W = Nothing
            ' Actualizar_pos
            Me._Actualizar_pos_W = Nothing
            ' Tempario_default
            Me._Tempario_default_W = Nothing
            ' Dsn
            Me._Dsn_W = Nothing
            ' Ubicacion
            Me._Ubicacion_W = Nothing
            ' Pais
            Me._Pais_W = Nothing
            ' Motor
            Me._Motor_W = Nothing
            ' Proveedor
            Me._Proveedor_W = Nothing
            ' Seguridadintegrada
            Me._Seguridadintegrada_W = Nothing
            ' Seguridadpersistente
            Me._Seguridadpersistente_W = Nothing
            ' Loginbd
            Me._Loginbd_W = Nothing
            ' Passwordbd
            Me._Passwordbd_W = Nothing
            ' Despachos
            Me._Despachos_W = Nothing
            ' Actualizacioncostomercancia
            Me._Actualizacioncostomercancia_W = Nothing
            ' ActividadEconomica
            Me._ActividadEconomica_W = Nothing
            ' Cod_departamento
            Me._Cod_departamento_W = Nothing
            ' Email
            Me._Email_W = Nothing
            ' Wspedidosclientes
            Me._Wspedidosclientes_W = Nothing
            ' Wsordenescompras
            Me._Wsordenescompras_W = Nothing
            ' PBVCompras
            Me._PBVCompras_W = Nothing
            ' Carteraclientesfacturacion
            Me._Carteraclientesfacturacion_W = Nothing
            ' Enviarfacturacioncartera
            Me._Enviarfacturacioncartera_W = Nothing

            ' Same reasoning as the where reset: the slots and the query list must be cleared
            ' together, or stale entries and orphaned cached objects are left behind.
            Me._entity.Query.FlushAggregateParameters()

        End Sub

        ''' <summary>
        ''' Owning entity whose Query receives and flushes the aggregate entries.
        ''' </summary>
        Private _entity As BusinessEntity
    End Class

#Region "Where Clause"
    ''' <summary>
    ''' Built on the first read and reused, so every condition the caller adds collects in one
    ''' clause. FlushData sets the backing field to Nothing, so the next read starts with a fresh
    ''' clause and empty caches.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                ' The clause is given Me as its entity, so its conditions go to this entity's
                ' Query.
                _whereClause = New WhereClause(Me)
            End If

            Return _whereClause
        End Get
    End Property
#End Region

#Region "Aggregate Clause"
    ''' <summary>
    ''' Lazy like Where but with its own backing field, so the two clauses are created
    ''' independently. FlushData is the one place that drops both.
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
    ''' Only defers to the base. No column defaults are set here, so each column of a new row starts
    ''' however the base leaves it.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()

    End Sub

    ''' <summary>
    ''' Drops both clause objects before the base flush. Later reads of Where and Aggregate then
    ''' build fresh clauses instead of handing back cached parameters tied to the discarded state.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub


    ''' <summary>
    ''' Loads every row through the proc_empresasLoadAll stored procedure and returns LoadFromSql's
    ''' Boolean result unchanged.
    ''' </summary>
    Public Function LoadAll() As Boolean

        ' Nothing rather than an empty dictionary: the procedure is called with no arguments, so
        ' no parameter list is passed.
        Dim parameters As ListDictionary = Nothing


        ' The prefix from SchemaStoredProcedure goes inside the brackets ahead of the procedure
        ' name, so the two are joined as one bracketed name. The StoredProcedure command type
        ' tells SqlClient that the text is a procedure name, not SQL.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_empresasLoadAll]", parameters, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Loads the row whose CODIGO_EMP matches the given string through
    ''' proc_empresasLoadByPrimaryKey and returns LoadFromSql's result. It is Overridable, so a
    ''' derived class can change the key lookup.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal CODIGO_EMP As String) As Boolean

        ' A ListDictionary keyed by SqlParameter: each key supplies a parameter's name and shape,
        ' and each value supplies its value.
        Dim parameters As ListDictionary = New ListDictionary()
        ' Qualified with _empresas because VB names ignore case, so the local variable parameters
        ' would otherwise hide the Parameters class. The key goes in as @CODIGO_EMP typed Char(2).
        parameters.Add(_empresas.Parameters.CODIGO_EMP, CODIGO_EMP)


        ' Uses the same bracketed naming scheme as LoadAll.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_empresasLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function

#Region "Properties"
    ''' <summary>
    ''' Typed accessors read and write the current row by the database column name from ColumnNames.
    ''' What GetString returns for a null column is up to the base class; the s_ form below is the
    ''' one that turns null into an empty string.
    ''' </summary>
    Public Overridable Property CODIGO_EMP() As String
        Get
            Return MyBase.GetString(ColumnNames.CODIGO_EMP)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CODIGO_EMP, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'nombre'. The property name differs from the column name only in case.
    ''' </summary>
    Public Overridable Property Nombre() As String
        Get
            Return MyBase.GetString(ColumnNames.Nombre)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Nombre, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'nit', backed by a Char(20) parameter when saved.
    ''' </summary>
    Public Overridable Property Nit() As String
        Get
            Return MyBase.GetString(ColumnNames.Nit)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Nit, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'direccion', saved through a Char(60) parameter.
    ''' </summary>
    Public Overridable Property Direccion() As String
        Get
            Return MyBase.GetString(ColumnNames.Direccion)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Direccion, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'empresapyg', saved as Char(40).
    ''' </summary>
    Public Overridable Property Empresapyg() As String
        Get
            Return MyBase.GetString(ColumnNames.Empresapyg)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Empresapyg, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column read and written through GetInteger and SetInteger. Both the property and the
    ''' save parameter are 32-bit integers.
    ''' </summary>
    Public Overridable Property Grancontribuyente() As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Grancontribuyente)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Grancontribuyente, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column 'retieneica'.
    ''' </summary>
    Public Overridable Property Retieneica() As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Retieneica)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Retieneica, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column 'autoretenedor'.
    ''' </summary>
    Public Overridable Property Autoretenedor() As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Autoretenedor)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Autoretenedor, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column. The value is held as a .NET Decimal and saved through a Decimal parameter
    ''' that sets no precision or scale in this class.
    ''' </summary>
    Public Overridable Property Actualizacion_pyg() As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Actualizacion_pyg)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Actualizacion_pyg, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column 'actualizar_pos', distinct from the Decimal actualizacion_pyg above.
    ''' </summary>
    Public Overridable Property Actualizar_pos() As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Actualizar_pos)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Actualizar_pos, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'tempario_default', saved as Char(20).
    ''' </summary>
    Public Overridable Property Tempario_default() As String
        Get
            Return MyBase.GetString(ColumnNames.Tempario_default)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Tempario_default, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'dsn', saved as Char(30).
    ''' </summary>
    Public Overridable Property Dsn() As String
        Get
            Return MyBase.GetString(ColumnNames.Dsn)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Dsn, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column 'ubicacion'. Like pais and motor, it is read with GetDecimal rather than as
    ''' text.
    ''' </summary>
    Public Overridable Property Ubicacion() As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Ubicacion)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Ubicacion, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column 'pais'.
    ''' </summary>
    Public Overridable Property Pais() As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Pais)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Pais, Value)
        End Set
    End Property

    ''' <summary>
    ''' Decimal column 'motor'.
    ''' </summary>
    Public Overridable Property Motor() As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Motor)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.Motor, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'proveedor', saved as Char(15).
    ''' </summary>
    Public Overridable Property Proveedor() As String
        Get
            Return MyBase.GetString(ColumnNames.Proveedor)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Proveedor, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'seguridadintegrada', saved as Char(15).
    ''' </summary>
    Public Overridable Property Seguridadintegrada() As String
        Get
            Return MyBase.GetString(ColumnNames.Seguridadintegrada)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Seguridadintegrada, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'seguridadpersistente', saved as Char(15).
    ''' </summary>
    Public Overridable Property Seguridadpersistente() As String
        Get
            Return MyBase.GetString(ColumnNames.Seguridadpersistente)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Seguridadpersistente, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'loginbd', saved as Char(15).
    ''' </summary>
    Public Overridable Property Loginbd() As String
        Get
            Return MyBase.GetString(ColumnNames.Loginbd)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Loginbd, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'passwordbd', saved as Char(15).
    ''' </summary>
    Public Overridable Property Passwordbd() As String
        Get
            Return MyBase.GetString(ColumnNames.Passwordbd)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Passwordbd, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column 'despachos'.
    ''' </summary>
    Public Overridable Property Despachos() As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Despachos)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Despachos, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column 'actualizacioncostomercancia'.
    ''' </summary>
    Public Overridable Property Actualizacioncostomercancia() As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Actualizacioncostomercancia)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Actualizacioncostomercancia, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column whose database spelling is 'actividadEconomica', saved as Char(4).
    ''' </summary>
    Public Overridable Property ActividadEconomica() As String
        Get
            Return MyBase.GetString(ColumnNames.ActividadEconomica)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.ActividadEconomica, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'cod_departamento', saved as Char(5).
    ''' </summary>
    Public Overridable Property Cod_departamento() As String
        Get
            Return MyBase.GetString(ColumnNames.Cod_departamento)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Cod_departamento, Value)
        End Set
    End Property

    ''' <summary>
    ''' String column 'email', the only one saved through a VarChar parameter.
    ''' </summary>
    Public Overridable Property Email() As String
        Get
            Return MyBase.GetString(ColumnNames.Email)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.Email, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column 'wspedidosclientes'.
    ''' </summary>
    Public Overridable Property Wspedidosclientes() As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Wspedidosclientes)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Wspedidosclientes, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column 'wsordenescompras'.
    ''' </summary>
    Public Overridable Property Wsordenescompras() As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Wsordenescompras)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Wsordenescompras, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column 'PBVCompras', whose column and property names are spelled alike.
    ''' </summary>
    Public Overridable Property PBVCompras() As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.PBVCompras)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.PBVCompras, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column 'carteraclientesfacturacion'.
    ''' </summary>
    Public Overridable Property Carteraclientesfacturacion() As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Carteraclientesfacturacion)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Carteraclientesfacturacion, Value)
        End Set
    End Property

    ''' <summary>
    ''' Integer column 'enviarfacturacioncartera', the last typed property.
    ''' </summary>
    Public Overridable Property Enviarfacturacioncartera() As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Enviarfacturacioncartera)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.Enviarfacturacioncartera, Value)
        End Set
    End Property
#End Region

#Region "String Properties"
    ''' <summary>
    ''' String form of the key: a null column reads as String.Empty, and a non-empty string is
    ''' written through SetStringAsString and then the typed CODIGO_EMP property. For example,
    ''' s_CODIGO_EMP = "01" stores "01", while s_CODIGO_EMP = "" stores null, which reads back as
    ''' "".
    ''' </summary>
    Public Overridable Property s_CODIGO_EMP() As String
        Get
            ' Checked first, so GetStringAsString is only called for a column that holds a value.
            If MyBase.IsColumnNull(ColumnNames.CODIGO_EMP) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CODIGO_EMP)
            End If
        End Get
        Set(ByVal Value As String)
            ' VB's = operator treats Nothing and String.Empty as equal, so assigning either stores
            ' a database null. A string of spaces is not empty and is stored as text.
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.CODIGO_EMP)
            Else
                ' The converted value is assigned through Me.CODIGO_EMP, so an override of that
                ' property in a derived class also sees writes made through the string form.
                Me.CODIGO_EMP = MyBase.SetStringAsString(ColumnNames.CODIGO_EMP, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty rules for nombre; the write ends in the typed Nombre property.
    ''' </summary>
    Public Overridable Property s_Nombre() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Nombre) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Nombre)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Nombre)
            Else
                Me.Nombre = MyBase.SetStringAsString(ColumnNames.Nombre, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Nit() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Nit) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Nit)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Nit)
            Else
                Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Direccion() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Direccion) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Direccion)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Direccion)
            Else
                Me.Direccion = MyBase.SetStringAsString(ColumnNames.Direccion, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Empresapyg() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Empresapyg) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Empresapyg)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Empresapyg)
            Else
                Me.Empresapyg = MyBase.SetStringAsString(ColumnNames.Empresapyg, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String form of an Integer column. Reading a non-null value goes through GetIntegerAsString.
    ''' Writing a non-empty string goes through SetIntegerAsString, whose Integer result is then
    ''' stored by the Grancontribuyente property. "" or Nothing stores null, and a null reads back
    ''' as "".
    ''' </summary>
    Public Overridable Property s_Grancontribuyente() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Grancontribuyente) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Grancontribuyente)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Grancontribuyente)
            Else
                ' What happens to text that is not a whole number is decided by
                ' SetIntegerAsString. This setter adds no check of its own.
                Me.Grancontribuyente = MyBase.SetIntegerAsString(ColumnNames.Grancontribuyente, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Retieneica() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Retieneica) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Retieneica)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Retieneica)
            Else
                Me.Retieneica = MyBase.SetIntegerAsString(ColumnNames.Retieneica, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Autoretenedor() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Autoretenedor) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Autoretenedor)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Autoretenedor)
            Else
                Me.Autoretenedor = MyBase.SetIntegerAsString(ColumnNames.Autoretenedor, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal string form with the same null and empty-string rules. GetDecimalAsString and
    ''' SetDecimalAsString do the conversion.
    ''' </summary>
    Public Overridable Property s_Actualizacion_pyg() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Actualizacion_pyg) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Actualizacion_pyg)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Actualizacion_pyg)
            Else
                ' The Decimal result reaches the column through the Actualizacion_pyg property, so
                ' a derived override sees it.
                Me.Actualizacion_pyg = MyBase.SetDecimalAsString(ColumnNames.Actualizacion_pyg, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Actualizar_pos() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Actualizar_pos) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Actualizar_pos)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Actualizar_pos)
            Else
                Me.Actualizar_pos = MyBase.SetIntegerAsString(ColumnNames.Actualizar_pos, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Tempario_default() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Tempario_default) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Tempario_default)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Tempario_default)
            Else
                Me.Tempario_default = MyBase.SetStringAsString(ColumnNames.Tempario_default, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Dsn() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Dsn) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Dsn)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Dsn)
            Else
                Me.Dsn = MyBase.SetStringAsString(ColumnNames.Dsn, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal string form for ubicacion. An empty string clears the column rather than storing
    ''' zero.
    ''' </summary>
    Public Overridable Property s_Ubicacion() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Ubicacion) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Ubicacion)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Ubicacion)
            Else
                Me.Ubicacion = MyBase.SetDecimalAsString(ColumnNames.Ubicacion, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal string form for pais, following the same rules.
    ''' </summary>
    Public Overridable Property s_Pais() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Pais) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Pais)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Pais)
            Else
                Me.Pais = MyBase.SetDecimalAsString(ColumnNames.Pais, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal string form for motor, following the same rules.
    ''' </summary>
    Public Overridable Property s_Motor() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Motor) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Motor)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Motor)
            Else
                Me.Motor = MyBase.SetDecimalAsString(ColumnNames.Motor, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Proveedor() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Proveedor) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Proveedor)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Proveedor)
            Else
                Me.Proveedor = MyBase.SetStringAsString(ColumnNames.Proveedor, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Seguridadintegrada() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Seguridadintegrada) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Seguridadintegrada)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Seguridadintegrada)
            Else
                Me.Seguridadintegrada = MyBase.SetStringAsString(ColumnNames.Seguridadintegrada, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Seguridadpersistente() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Seguridadpersistente) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Seguridadpersistente)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Seguridadpersistente)
            Else
                Me.Seguridadpersistente = MyBase.SetStringAsString(ColumnNames.Seguridadpersistente, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Loginbd() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Loginbd) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Loginbd)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Loginbd)
            Else
                Me.Loginbd = MyBase.SetStringAsString(ColumnNames.Loginbd, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Passwordbd() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Passwordbd) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Passwordbd)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Passwordbd)
            Else
                Me.Passwordbd = MyBase.SetStringAsString(ColumnNames.Passwordbd, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer string form for despachos. An empty string means null, not 0.
    ''' </summary>
    Public Overridable Property s_Despachos() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Despachos) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Despachos)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Despachos)
            Else
                Me.Despachos = MyBase.SetIntegerAsString(ColumnNames.Despachos, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Actualizacioncostomercancia() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Actualizacioncostomercancia) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Actualizacioncostomercancia)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Actualizacioncostomercancia)
            Else
                Me.Actualizacioncostomercancia = MyBase.SetIntegerAsString(ColumnNames.Actualizacioncostomercancia, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_ActividadEconomica() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.ActividadEconomica) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.ActividadEconomica)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.ActividadEconomica)
            Else
                Me.ActividadEconomica = MyBase.SetStringAsString(ColumnNames.ActividadEconomica, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Cod_departamento() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Cod_departamento) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Cod_departamento)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Cod_departamento)
            Else
                Me.Cod_departamento = MyBase.SetStringAsString(ColumnNames.Cod_departamento, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' String form of email. The empty string maps to null in both directions, so an empty email
    ''' cannot be stored as text.
    ''' </summary>
    Public Overridable Property s_Email() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Email) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Email)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Email)
            Else
                Me.Email = MyBase.SetStringAsString(ColumnNames.Email, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Wspedidosclientes() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Wspedidosclientes) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Wspedidosclientes)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Wspedidosclientes)
            Else
                Me.Wspedidosclientes = MyBase.SetIntegerAsString(ColumnNames.Wspedidosclientes, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Wsordenescompras() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Wsordenescompras) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Wsordenescompras)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Wsordenescompras)
            Else
                Me.Wsordenescompras = MyBase.SetIntegerAsString(ColumnNames.Wsordenescompras, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_PBVCompras() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.PBVCompras) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.PBVCompras)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.PBVCompras)
            Else
                Me.PBVCompras = MyBase.SetIntegerAsString(ColumnNames.PBVCompras, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_Carteraclientesfacturacion() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Carteraclientesfacturacion) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Carteraclientesfacturacion)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Carteraclientesfacturacion)
            Else
                Me.Carteraclientesfacturacion = MyBase.SetIntegerAsString(ColumnNames.Carteraclientesfacturacion, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last string-form property, for an Integer column, with the same null and empty rules as the
    ''' others.
    ''' </summary>
    Public Overridable Property s_Enviarfacturacioncartera() As String
        Get
            If MyBase.IsColumnNull(ColumnNames.Enviarfacturacioncartera) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Enviarfacturacioncartera)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = Value Then
                MyBase.SetColumnNull(ColumnNames.Enviarfacturacioncartera)
            Else
                Me.Enviarfacturacioncartera = MyBase.SetIntegerAsString(ColumnNames.Enviarfacturacioncartera, Value)
            End If
        End Set
    End Property
#End Region

#Region "Parameters"
    ''' <summary>
    ''' Protected factory of SqlParameter shapes, where each property builds a new object on every
    ''' read. A new object matters because a SqlParameter can belong to only one parameter
    ''' collection at a time, and these shapes are used by the load call, the where and aggregate
    ''' helpers, and the insert, update and delete commands. Names carry the @ prefix; sizes give
    ''' Char and VarChar lengths and are 0 for the fixed-width Int and for Decimal.
    ''' </summary>
    Protected Class Parameters

        Public Shared ReadOnly Property CODIGO_EMP As SqlParameter
            Get
                ' Char(2). SQL Server keeps char values at their full declared length, so a
                ' one-character code is stored with one trailing space.
                Return New SqlParameter("@CODIGO_EMP", SqlDbType.Char, 2)
            End Get
        End Property

        Public Shared ReadOnly Property Nombre As SqlParameter
            Get
                ' Char(60), the widest shape here, shared with direccion.
                Return New SqlParameter("@Nombre", SqlDbType.Char, 60)
            End Get
        End Property

        Public Shared ReadOnly Property Nit As SqlParameter
            Get
                ' Char(20), the same width as tempario_default.
                Return New SqlParameter("@Nit", SqlDbType.Char, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Direccion As SqlParameter
            Get
                Return New SqlParameter("@Direccion", SqlDbType.Char, 60)
            End Get
        End Property

        Public Shared ReadOnly Property Empresapyg As SqlParameter
            Get
                ' Char(40).
                Return New SqlParameter("@Empresapyg", SqlDbType.Char, 40)
            End Get
        End Property

        Public Shared ReadOnly Property Grancontribuyente As SqlParameter
            Get
                ' Size 0 because Int has a fixed width.
                Return New SqlParameter("@Grancontribuyente", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Retieneica As SqlParameter
            Get
                Return New SqlParameter("@Retieneica", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Autoretenedor As SqlParameter
            Get
                Return New SqlParameter("@Autoretenedor", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Actualizacion_pyg As SqlParameter
            Get
                ' Decimal with only the type set. No precision or scale is given here.
                Return New SqlParameter("@Actualizacion_pyg", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Actualizar_pos As SqlParameter
            Get
                Return New SqlParameter("@Actualizar_pos", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Tempario_default As SqlParameter
            Get
                Return New SqlParameter("@Tempario_default", SqlDbType.Char, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Dsn As SqlParameter
            Get
                ' Char(30).
                Return New SqlParameter("@Dsn", SqlDbType.Char, 30)
            End Get
        End Property

        Public Shared ReadOnly Property Ubicacion As SqlParameter
            Get
                ' Decimal shape shared by ubicacion, pais and motor.
                Return New SqlParameter("@Ubicacion", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Pais As SqlParameter
            Get
                Return New SqlParameter("@Pais", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Motor As SqlParameter
            Get
                Return New SqlParameter("@Motor", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Proveedor As SqlParameter
            Get
                ' Char(15), the first of five columns with this width.
                Return New SqlParameter("@Proveedor", SqlDbType.Char, 15)
            End Get
        End Property

        Public Shared ReadOnly Property Seguridadintegrada As SqlParameter
            Get
                Return New SqlParameter("@Seguridadintegrada", SqlDbType.Char, 15)
            End Get
        End Property

        Public Shared ReadOnly Property Seguridadpersistente As SqlParameter
            Get
                Return New SqlParameter("@Seguridadpersistente", SqlDbType.Char, 15)
            End Get
        End Property

        Public Shared ReadOnly Property Loginbd As SqlParameter
            Get
                Return New SqlParameter("@Loginbd", SqlDbType.Char, 15)
            End Get
        End Property

        Public Shared ReadOnly Property Passwordbd As SqlParameter
            Get
                Return New SqlParameter("@Passwordbd", SqlDbType.Char, 15)
            End Get
        End Property

        Public Shared ReadOnly Property Despachos As SqlParameter
            Get
                ' Int shape, like the other flag-style integer columns around it.
                Return New SqlParameter("@Despachos", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Actualizacioncostomercancia As SqlParameter
            Get
                Return New SqlParameter("@Actualizacioncostomercancia", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property ActividadEconomica As SqlParameter
            Get
                ' Char(4), the narrowest shape after the key.
                Return New SqlParameter("@ActividadEconomica", SqlDbType.Char, 4)
            End Get
        End Property

        Public Shared ReadOnly Property Cod_departamento As SqlParameter
            Get
                ' Char(5).
                Return New SqlParameter("@Cod_departamento", SqlDbType.Char, 5)
            End Get
        End Property

        Public Shared ReadOnly Property Email As SqlParameter
            Get
                ' VarChar(40). Unlike the Char shapes, a shorter value keeps its own length
                ' without padding.
                Return New SqlParameter("@Email", SqlDbType.VarChar, 40)
            End Get
        End Property

        Public Shared ReadOnly Property Wspedidosclientes As SqlParameter
            Get
                Return New SqlParameter("@Wspedidosclientes", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Wsordenescompras As SqlParameter
            Get
                Return New SqlParameter("@Wsordenescompras", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property PBVCompras As SqlParameter
            Get
                Return New SqlParameter("@PBVCompras", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Carteraclientesfacturacion As SqlParameter
            Get
                Return New SqlParameter("@Carteraclientesfacturacion", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Enviarfacturacioncartera As SqlParameter
            Get
                ' Last parameter shape. CreateParameters adds one parameter from each of the 30
                ' properties.
                Return New SqlParameter("@Enviarfacturacioncartera", SqlDbType.Int, 0)
            End Get
        End Property

    End Class
#End Region

#Region "ColumnNames"
    ''' <summary>
    ''' Database spellings of the 30 columns. They are the keys for row access and the SourceColumn
    ''' values in the save commands, so each must exactly match a column in the loaded data. Most
    ''' are the property names in lower case.
    ''' </summary>
    Public Class ColumnNames

        ''' <summary>
        ''' CODIGO_EMP and PBVCompras are the only two columns whose column and property spellings
        ''' are identical.
        ''' </summary>
        Public Const CODIGO_EMP As String = "CODIGO_EMP"
        Public Const Nombre As String = "nombre"
        Public Const Nit As String = "nit"
        Public Const Direccion As String = "direccion"
        Public Const Empresapyg As String = "empresapyg"
        Public Const Grancontribuyente As String = "grancontribuyente"
        Public Const Retieneica As String = "retieneica"
        Public Const Autoretenedor As String = "autoretenedor"
        Public Const Actualizacion_pyg As String = "actualizacion_pyg"
        Public Const Actualizar_pos As String = "actualizar_pos"
        Public Const Tempario_default As String = "tempario_default"
        Public Const Dsn As String = "dsn"
        Public Const Ubicacion As String = "ubicacion"
        Public Const Pais As String = "pais"
        Public Const Motor As String = "motor"
        Public Const Proveedor As String = "proveedor"
        Public Const Seguridadintegrada As String = "seguridadintegrada"
        Public Const Seguridadpersistente As String = "seguridadpersistente"
        Public Const Loginbd As String = "loginbd"
        Public Const Passwordbd As String = "passwordbd"
        Public Const Despachos As String = "despachos"
        Public Const Actualizacioncostomercancia As String = "actualizacioncostomercancia"
        ''' <summary>
        ''' Keeps an inner capital E, unlike the all-lower-case names around it.
        ''' </summary>
        Public Const ActividadEconomica As String = "actividadEconomica"
        Public Const Cod_departamento As String = "cod_departamento"
        Public Const Email As String = "email"
        Public Const Wspedidosclientes As String = "wspedidosclientes"
        Public Const Wsordenescompras As String = "wsordenescompras"
        ''' <summary>
        ''' Spelled with capitals like the property, which is why the lookup tables map it to
        ''' itself.
        ''' </summary>
        Public Const PBVCompras As String = "PBVCompras"
        Public Const Carteraclientesfacturacion As String = "carteraclientesfacturacion"
        Public Const Enviarfacturacioncartera As String = "enviarfacturacioncartera"

        ''' <summary>
        ''' Maps a column spelling to its property spelling with a shared Hashtable built on the
        ''' first call. Hashtable keys compare case-sensitively by default, so
        ''' ToPropertyName("nombre") returns "Nombre", while ToPropertyName("Nombre") or any unknown
        ''' name returns Nothing.
        ''' </summary>
        Public Shared Function ToPropertyName(ByVal columnName As String) As String

            ' Filled once per application domain and reused by every later call from any instance.
            If ht Is Nothing Then

                ht = New Hashtable

                ' Key and value are the same constant because this column and its property share
                ' one spelling.
                ht(CODIGO_EMP) = CODIGO_EMP
                ' From here on, each value is a literal property name matching PropertyNames,
                ' while each key is this class's own column constant.
                ht(Nombre) = "Nombre"
                ht(Nit) = "Nit"
                ht(Direccion) = "Direccion"
                ht(Empresapyg) = "Empresapyg"
                ht(Grancontribuyente) = "Grancontribuyente"
                ht(Retieneica) = "Retieneica"
                ht(Autoretenedor) = "Autoretenedor"
                ht(Actualizacion_pyg) = "Actualizacion_pyg"
                ht(Actualizar_pos) = "Actualizar_pos"
                ht(Tempario_default) = "Tempario_default"
                ht(Dsn) = "Dsn"
                ht(Ubicacion) = "Ubicacion"
                ht(Pais) = "Pais"
                ht(Motor) = "Motor"
                ht(Proveedor) = "Proveedor"
                ht(Seguridadintegrada) = "Seguridadintegrada"
                ht(Seguridadpersistente) = "Seguridadpersistente"
                ht(Loginbd) = "Loginbd"
                ht(Passwordbd) = "Passwordbd"
                ht(Despachos) = "Despachos"
                ht(Actualizacioncostomercancia) = "Actualizacioncostomercancia"
                ht(ActividadEconomica) = "ActividadEconomica"
                ht(Cod_departamento) = "Cod_departamento"
                ht(Email) = "Email"
                ht(Wspedidosclientes) = "Wspedidosclientes"
                ht(Wsordenescompras) = "Wsordenescompras"
                ' Identity entry again, since PBVCompras is spelled the same as column and
                ' property.
                ht(PBVCompras) = PBVCompras
                ht(Carteraclientesfacturacion) = "Carteraclientesfacturacion"
                ht(Enviarfacturacioncartera) = "Enviarfacturacioncartera"

            End If

            ' A missing key makes the indexer return Nothing, and CType of Nothing to String is
            ' Nothing, so an unknown name gives Nothing instead of an exception.
            Return CType(ht(columnName), String)

        End Function

        ''' <summary>
        ''' Shared lookup table for ToPropertyName, separate from the one in PropertyNames. It stays
        ''' Nothing until the first call.
        ''' </summary>
        Private Shared ht As Hashtable = Nothing
    End Class
#End Region

#Region "PropertyNames"
    ''' <summary>
    ''' Property spellings of the same 30 columns, for code that names properties by string.
    ''' ToColumnName provides the reverse lookup to column spellings.
    ''' </summary>
    Public Class PropertyNames

        Public Const CODIGO_EMP As String = "CODIGO_EMP"
        Public Const Nombre As String = "Nombre"
        Public Const Nit As String = "Nit"
        Public Const Direccion As String = "Direccion"
        Public Const Empresapyg As String = "Empresapyg"
        Public Const Grancontribuyente As String = "Grancontribuyente"
        Public Const Retieneica As String = "Retieneica"
        Public Const Autoretenedor As String = "Autoretenedor"
        Public Const Actualizacion_pyg As String = "Actualizacion_pyg"
        Public Const Actualizar_pos As String = "Actualizar_pos"
        Public Const Tempario_default As String = "Tempario_default"
        Public Const Dsn As String = "Dsn"
        Public Const Ubicacion As String = "Ubicacion"
        Public Const Pais As String = "Pais"
        Public Const Motor As String = "Motor"
        Public Const Proveedor As String = "Proveedor"
        Public Const Seguridadintegrada As String = "Seguridadintegrada"
        Public Const Seguridadpersistente As String = "Seguridadpersistente"
        Public Const Loginbd As String = "Loginbd"
        Public Const Passwordbd As String = "Passwordbd"
        Public Const Despachos As String = "Despachos"
        Public Const Actualizacioncostomercancia As String = "Actualizacioncostomercancia"
        Public Const ActividadEconomica As String = "ActividadEconomica"
        Public Const Cod_departamento As String = "Cod_departamento"
        Public Const Email As String = "Email"
        Public Const Wspedidosclientes As String = "Wspedidosclientes"
        Public Const Wsordenescompras As String = "Wsordenescompras"
        Public Const PBVCompras As String = "PBVCompras"
        Public Const Carteraclientesfacturacion As String = "Carteraclientesfacturacion"
        Public Const Enviarfacturacioncartera As String = "Enviarfacturacioncartera"

        ''' <summary>
        ''' Inverse of ColumnNames.ToPropertyName: takes a property spelling and returns the column
        ''' spelling, compares case-sensitively, and returns Nothing for an unknown name. For
        ''' example, ToColumnName("ActividadEconomica") gives "actividadEconomica".
        ''' </summary>
        Public Shared Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = New Hashtable

                ' Identity entry, as in ToPropertyName, since the two spellings match.
                ht(CODIGO_EMP) = CODIGO_EMP
                ' The values are literals rather than ColumnNames constants, so renaming a column
                ' means changing both this table and ColumnNames.
                ht(Nombre) = "nombre"
                ht(Nit) = "nit"
                ht(Direccion) = "direccion"
                ht(Empresapyg) = "empresapyg"
                ht(Grancontribuyente) = "grancontribuyente"
                ht(Retieneica) = "retieneica"
                ht(Autoretenedor) = "autoretenedor"
                ht(Actualizacion_pyg) = "actualizacion_pyg"
                ht(Actualizar_pos) = "actualizar_pos"
                ht(Tempario_default) = "tempario_default"
                ht(Dsn) = "dsn"
                ht(Ubicacion) = "ubicacion"
                ht(Pais) = "pais"
                ht(Motor) = "motor"
                ht(Proveedor) = "proveedor"
                ht(Seguridadintegrada) = "seguridadintegrada"
                ht(Seguridadpersistente) = "seguridadpersistente"
                ht(Loginbd) = "loginbd"
                ht(Passwordbd) = "passwordbd"
                ht(Despachos) = "despachos"
                ht(Actualizacioncostomercancia) = "actualizacioncostomercancia"
                ht(ActividadEconomica) = "actividadEconomica"
                ht(Cod_departamento) = "cod_departamento"
                ht(Email) = "email"
                ht(Wspedidosclientes) = "wspedidosclientes"
                ht(Wsordenescompras) = "wsordenescompras"
                ' Identity entry for PBVCompras.
                ht(PBVCompras) = PBVCompras
                ht(Carteraclientesfacturacion) = "carteraclientesfacturacion"
                ht(Enviarfacturacioncartera) = "enviarfacturacioncartera"

            End If

            ' Same lookup behaviour as ToPropertyName: Nothing for a missing key, with no
            ' exception.
            Return CType(ht(propertyName), String)

        End Function

        ''' <summary>
        ''' Shared table for ToColumnName. It is independent of the ColumnNames table and is filled
        ''' on its own first call.
        ''' </summary>
        Private Shared ht As Hashtable = Nothing
    End Class
#End Region

#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ string-form properties, each being the property name with an s_ prefix.
    ''' Unlike the other two name classes, it has no lookup function.
    ''' </summary>
    Public Class StringPropertyNames

        Public Const CODIGO_EMP As String = "s_CODIGO_EMP"
        Public Const Nombre As String = "s_Nombre"
        Public Const Nit As String = "s_Nit"
        Public Const Direccion As String = "s_Direccion"
        Public Const Empresapyg As String = "s_Empresapyg"
        Public Const Grancontribuyente As String = "s_Grancontribuyente"
        Public Const Retieneica As String = "s_Retieneica"
        Public Const Autoretenedor As String = "s_Autoretenedor"
        Public Const Actualizacion_pyg As String = "s_Actualizacion_pyg"
        Public Const Actualizar_pos As String = "s_Actualizar_pos"
        Public Const Tempario_default As String = "s_Tempario_default"
        Public Const Dsn As String = "s_Dsn"
        Public Const Ubicacion As String = "s_Ubicacion"
        Public Const Pais As String = "s_Pais"
        Public Const Motor As String = "s_Motor"
        Public Const Proveedor As String = "s_Proveedor"
        Public Const Seguridadintegrada As String = "s_Seguridadintegrada"
        Public Const Seguridadpersistente As String = "s_Seguridadpersistente"
        Public Const Loginbd As String = "s_Loginbd"
        Public Const Passwordbd As String = "s_Passwordbd"
        Public Const Despachos As String = "s_Despachos"
        Public Const Actualizacioncostomercancia As String = "s_Actualizacioncostomercancia"
        Public Const ActividadEconomica As String = "s_ActividadEconomica"
        Public Const Cod_departamento As String = "s_Cod_departamento"
        Public Const Email As String = "s_Email"
        Public Const Wspedidosclientes As String = "s_Wspedidosclientes"
        Public Const Wsordenescompras As String = "s_Wsordenescompras"
        Public Const PBVCompras As String = "s_PBVCompras"
        Public Const Carteraclientesfacturacion As String = "s_Carteraclientesfacturacion"
        Public Const Enviarfacturacioncartera As String = "s_Enviarfacturacioncartera"

    End Class
#End Region

    ''' <summary>
    ''' Supplies the insert command for the base class's save: a stored-procedure command with one
    ''' parameter per column. No connection or transaction is set here.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        ' Uses the same bracketed prefix-plus-name scheme as the load methods.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_empresasInsert]"

        ' Insert and update share CreateParameters, so both procedures receive the same 30
        ' parameters.
        Me.CreateParameters(cmd)


        Return cmd

    End Function

    Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        ' Only the procedure name differs from the insert command.
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_empresasUpdate]"

        Me.CreateParameters(cmd)

        Return cmd

    End Function

    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_empresasDelete]"

        Dim p As SqlParameter
        ' Parameters.CODIGO_EMP returns a new object, so this command shares no parameter with the
        ' insert or update command.
        p = cmd.Parameters.Add(Parameters.CODIGO_EMP)
        ' SourceColumn ties the parameter to the row's CODIGO_EMP column, so the value is taken
        ' from each row as it is processed.
        p.SourceColumn = ColumnNames.CODIGO_EMP
        p.SourceVersion = DataRowVersion.Current


        Return cmd

    End Function

    ''' <summary>
    ''' Adds one parameter per column, 30 in all, each tied by SourceColumn to the row column of the
    ''' same database name and reading the row's current values. For a stored procedure SqlClient
    ''' sends parameters by name, so this order need not follow the procedure's declaration, but
    ''' each @ name must be one the procedure declares.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)

        Dim p As SqlParameter
        ' Parameters.Add returns the parameter it was given, so p refers to the added object and
        ' the next two lines configure it in place.
        p = cmd.Parameters.Add(Parameters.CODIGO_EMP)
        p.SourceColumn = ColumnNames.CODIGO_EMP
        ' Current version: the values sent are the edited ones, so an edited key is sent as its
        ' new value rather than the one the row was loaded with.
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Nombre)
        p.SourceColumn = ColumnNames.Nombre
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Nit)
        p.SourceColumn = ColumnNames.Nit
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Direccion)
        p.SourceColumn = ColumnNames.Direccion
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Empresapyg)
        p.SourceColumn = ColumnNames.Empresapyg
        p.SourceVersion = DataRowVersion.Current

        ' The first Int parameter in the list. The row value must convert to an integer when the
        ' command runs.
        p = cmd.Parameters.Add(Parameters.Grancontribuyente)
        p.SourceColumn = ColumnNames.Grancontribuyente
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Retieneica)
        p.SourceColumn = ColumnNames.Retieneica
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Autoretenedor)
        p.SourceColumn = ColumnNames.Autoretenedor
        p.SourceVersion = DataRowVersion.Current

        ' The first Decimal parameter, fed from the row's actualizacion_pyg column.
        p = cmd.Parameters.Add(Parameters.Actualizacion_pyg)
        p.SourceColumn = ColumnNames.Actualizacion_pyg
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Actualizar_pos)
        p.SourceColumn = ColumnNames.Actualizar_pos
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Tempario_default)
        p.SourceColumn = ColumnNames.Tempario_default
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Dsn)
        p.SourceColumn = ColumnNames.Dsn
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Ubicacion)
        p.SourceColumn = ColumnNames.Ubicacion
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Pais)
        p.SourceColumn = ColumnNames.Pais
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Motor)
        p.SourceColumn = ColumnNames.Motor
        p.SourceVersion = DataRowVersion.Current

        ' Start of the five Char(15) parameters, proveedor through passwordbd.
        p = cmd.Parameters.Add(Parameters.Proveedor)
        p.SourceColumn = ColumnNames.Proveedor
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Seguridadintegrada)
        p.SourceColumn = ColumnNames.Seguridadintegrada
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Seguridadpersistente)
        p.SourceColumn = ColumnNames.Seguridadpersistente
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Loginbd)
        p.SourceColumn = ColumnNames.Loginbd
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Passwordbd)
        p.SourceColumn = ColumnNames.Passwordbd
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Despachos)
        p.SourceColumn = ColumnNames.Despachos
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Actualizacioncostomercancia)
        p.SourceColumn = ColumnNames.Actualizacioncostomercancia
        p.SourceVersion = DataRowVersion.Current

        ' Bound to the column spelled 'actividadEconomica', so a data table with that column in
        ' another case would not supply it.
        p = cmd.Parameters.Add(Parameters.ActividadEconomica)
        p.SourceColumn = ColumnNames.ActividadEconomica
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cod_departamento)
        p.SourceColumn = ColumnNames.Cod_departamento
        p.SourceVersion = DataRowVersion.Current

        ' The VarChar parameter, so email is sent without padding.
        p = cmd.Parameters.Add(Parameters.Email)
        p.SourceColumn = ColumnNames.Email
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Wspedidosclientes)
        p.SourceColumn = ColumnNames.Wspedidosclientes
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Wsordenescompras)
        p.SourceColumn = ColumnNames.Wsordenescompras
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.PBVCompras)
        p.SourceColumn = ColumnNames.PBVCompras
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Carteraclientesfacturacion)
        p.SourceColumn = ColumnNames.Carteraclientesfacturacion
        p.SourceVersion = DataRowVersion.Current

        ' Last parameter. A new column needs a block here, a Parameters shape, a ColumnNames
        ' constant and a matching procedure parameter.
        p = cmd.Parameters.Add(Parameters.Enviarfacturacioncartera)
        p.SourceColumn = ColumnNames.Enviarfacturacioncartera
        p.SourceVersion = DataRowVersion.Current


    End Sub

    ''' <summary>
    ''' Backing field for Where. It is Nothing until the first read and again after FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
    ''' <summary>
    ''' Backing field for Aggregate, with the same lifecycle as the Where field.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
End Class
