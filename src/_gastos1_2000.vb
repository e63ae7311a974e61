' Maps one row source named "gastos1_2000" onto a dOOdads SqlClientEntity, giving typed and
' string-based access to its sixteen columns and routing loads, inserts, updates and deletes
' through stored procedures. The nested Where and Aggregate clauses build query conditions by
' adding parameter objects to the entity's Query, and they cache one parameter per column until
' reset. Parameters supplies a fresh SqlParameter with the column's SQL type and size on each
' access, and ColumnNames, PropertyNames and StringPropertyNames hold the matching name strings.
' The insert and update commands bind the same sixteen parameters to row columns through
' SourceColumn, while the delete command binds only the key column.
Option Strict Off
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers work through a derived class while this one supplies the column
''' mapping and data access. The Where and Aggregate clause objects are created lazily and discarded
''' by FlushData, so they never outlive the data they were built for.
''' </summary>
Public MustInherit Class _gastos1_2000
    Inherits SqlClientEntity

    ''' <summary>
    ''' Both the query source and the mapping name point at the same "gastos1_2000" name, so reads
    ''' and updates target one object by default.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "gastos1_2000"
        Me.MappingName = "gastos1_2000"
    End Sub

    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' Dropping both clause references before the base flush means the next access to Where or
    ''' Aggregate builds a new clause whose per-column caches start empty. Without this, cached
    ''' parameter objects from an earlier query would be handed back after the flush.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Entry point for filter conditions. Each column property hands out one WhereParameter per
    ''' column and adds it to the owning entity's Query on first use; TearOff adds a new one on
    ''' every call.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Builds a new WhereParameter on each property read and registers it with the entity's
        ''' Query straight away. Reading the same property twice therefore adds two conditions on
        ''' one column, which the cached properties of WhereClause do not allow.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
		
	
            ''' <summary>
            ''' Every tear-off property in this class follows the same three steps: build the
            ''' parameter with the column's name, its SqlParameter template and the Equal operand,
            ''' register it, and return it so the caller can change its value or operand.
            ''' </summary>
            Public ReadOnly Property Numero() As WhereParameter
                Get
                    ' Parameters.Numero returns a new SqlParameter on each read, so this condition
                    ' never shares a parameter object with another condition or command.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
                    ' Registration happens here, before the caller has set any value, so the
                    ' returned object must be filled in afterwards for the condition to mean
                    ' anything.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Mes() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes, WhereParameter.Operand.Equal)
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

            ''' <summary>
            ''' Because each read creates and registers a separate parameter, reading TearOff.Fecha
            ''' twice yields two Fecha conditions; a caller can set the first to one bound and the
            ''' second to another to filter on a span of dates.
            ''' </summary>
            Public ReadOnly Property Fecha() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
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

            Public ReadOnly Property Vencimiento() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Vencimiento, Parameters.Vencimiento, WhereParameter.Operand.Equal)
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

            Public ReadOnly Property Cuentacontable() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' The Valor parameter is built from a Decimal SqlParameter template; the operand
            ''' starts as Equal like every other column here and can be changed on the returned
            ''' object.
            ''' </summary>
            Public ReadOnly Property Valor() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Espera() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FECHACREACION() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TRASLADO_PYG() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ZONA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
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
            ''' Back-reference to the owning clause, used only to reach that clause's entity and its
            ''' Query.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' First access pulls a parameter from TearOff, which also registers it; later accesses
        ''' return the cached object without adding anything new to the Query. Every column property
        ''' of WhereClause follows this same pattern.
        ''' </summary>
        Public ReadOnly Property Numero() As WhereParameter 
            Get
                ' The Nothing test is the only thing that keeps repeated reads from stacking
                ' duplicate Numero conditions.
                If _Numero_W Is Nothing Then
                    _Numero_W = TearOff.Numero
                End If
                Return _Numero_W
            End Get
        End Property

        Public ReadOnly Property Mes() As WhereParameter 
            Get
                If _Mes_W Is Nothing Then
                    _Mes_W = TearOff.Mes
                End If
                Return _Mes_W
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

        Public ReadOnly Property Fecha() As WhereParameter 
            Get
                If _Fecha_W Is Nothing Then
                    _Fecha_W = TearOff.Fecha
                End If
                Return _Fecha_W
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

        Public ReadOnly Property Vencimiento() As WhereParameter 
            Get
                If _Vencimiento_W Is Nothing Then
                    _Vencimiento_W = TearOff.Vencimiento
                End If
                Return _Vencimiento_W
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

        Public ReadOnly Property Cuentacontable() As WhereParameter 
            Get
                If _Cuentacontable_W Is Nothing Then
                    _Cuentacontable_W = TearOff.Cuentacontable
                End If
                Return _Cuentacontable_W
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

        Public ReadOnly Property Espera() As WhereParameter 
            Get
                If _Espera_W Is Nothing Then
                    _Espera_W = TearOff.Espera
                End If
                Return _Espera_W
            End Get
        End Property

        Public ReadOnly Property FECHACREACION() As WhereParameter 
            Get
                If _FECHACREACION_W Is Nothing Then
                    _FECHACREACION_W = TearOff.FECHACREACION
                End If
                Return _FECHACREACION_W
            End Get
        End Property

        Public ReadOnly Property CLAVEUSUARIO() As WhereParameter 
            Get
                If _CLAVEUSUARIO_W Is Nothing Then
                    _CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
                End If
                Return _CLAVEUSUARIO_W
            End Get
        End Property

        Public ReadOnly Property TRASLADO_PYG() As WhereParameter 
            Get
                If _TRASLADO_PYG_W Is Nothing Then
                    _TRASLADO_PYG_W = TearOff.TRASLADO_PYG
                End If
                Return _TRASLADO_PYG_W
            End Get
        End Property

        Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter 
            Get
                If _NUM_DOC_ESPERA_W Is Nothing Then
                    _NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
                End If
                Return _NUM_DOC_ESPERA_W
            End Get
        End Property

        Public ReadOnly Property ZONA() As WhereParameter 
            Get
                If _ZONA_W Is Nothing Then
                    _ZONA_W = TearOff.ZONA
                End If
                Return _ZONA_W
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
        ''' One cache slot per column. A slot is non-Nothing exactly when its column's parameter has
        ''' already been registered with the Query through this clause, as long as no one has
        ''' flushed the Query's where parameters by another route.
        ''' </summary>
        Private _Numero_W As WhereParameter = Nothing
        Private _Mes_W As WhereParameter = Nothing
        Private _Anulado_W As WhereParameter = Nothing
        Private _Fecha_W As WhereParameter = Nothing
        Private _Nit_W As WhereParameter = Nothing
        Private _Vencimiento_W As WhereParameter = Nothing
        Private _Factura_W As WhereParameter = Nothing
        Private _Cuentacontable_W As WhereParameter = Nothing
        Private _Valor_W As WhereParameter = Nothing
        Private _Espera_W As WhereParameter = Nothing
        Private _FECHACREACION_W As WhereParameter = Nothing
        Private _CLAVEUSUARIO_W As WhereParameter = Nothing
        Private _TRASLADO_PYG_W As WhereParameter = Nothing
        Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
        Private _ZONA_W As WhereParameter = Nothing
        Private _DOCUMENTO_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears the per-column caches and then empties the Query's where parameters, so cache and
        ''' Query stay consistent. Clearing only one side would either leave stale conditions in the
        ''' Query or return parameters the Query no longer holds.
        ''' </summary>
        Public Sub WhereClauseReset()

        ' The slots are set to Nothing before the flush; the next property read will then register
        ' a fresh parameter instead of returning one the Query has dropped.
        _Numero_W = Nothing
        _Mes_W = Nothing
        _Anulado_W = Nothing
        _Fecha_W = Nothing
        _Nit_W = Nothing
        _Vencimiento_W = Nothing
        _Factura_W = Nothing
        _Cuentacontable_W = Nothing
        _Valor_W = Nothing
        _Espera_W = Nothing
        _FECHACREACION_W = Nothing
        _CLAVEUSUARIO_W = Nothing
        _TRASLADO_PYG_W = Nothing
        _NUM_DOC_ESPERA_W = Nothing
        _ZONA_W = Nothing
        _DOCUMENTO_W = Nothing
            ' Goes through the entity passed in at construction, so this clause must have been
            ' created with a non-Nothing entity.
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' The entity is kept so both the cached properties and the tear-off can add parameters to
        ''' its Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Created on first use and then reused; the tear-off itself keeps no per-column state, so
        ''' one instance is enough.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter
        ''' <summary>
        ''' Lazily builds the tear-off around this clause. The cached column properties also reach
        ''' it through here.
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
        ''' The entity whose Query collects the conditions built by this clause.
        ''' </summary>
        Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Loads every row through the LoadAll stored procedure. The result is whatever the base
    ''' LoadFromSql reports.
    ''' </summary>
    Public Function LoadAll() As Boolean
        
        ' No parameters are sent; Nothing is passed for the collection as the procedure takes
        ' none.
        Dim parameters As ListDictionary = Nothing
        ' The procedure name is the SchemaStoredProcedure prefix followed by
        ' "proc_gastos1_2000LoadAll", with the whole string wrapped in one pair of square
        ' brackets.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_gastos1_2000LoadAll]", parameters, CommandType.StoredProcedure)
        
    End Function

    ''' <summary>
    ''' Loads by the key column Numero through its own stored procedure. Overridable, so a derived
    ''' class can change how the key lookup is done.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        ' The dictionary key is a fresh SqlParameter named "@Numero" of type Char with size 12,
        ' and the value is the caller's string; the procedure receives it under that name.
        parameters.Add(_gastos1_2000.Parameters.Numero, Numero)

        ' Uses the same schema prefix and bracket wrapping as LoadAll, and returns the base load's
        ' Boolean result.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_gastos1_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function

#End Region	

#Region "Properties" 
        ''' <summary>
        ''' Typed accessors read and write the current row's column by name through the base Get and
        ''' Set methods for that type; the column name comes from ColumnNames, so renaming a
        ''' constant there changes which column every accessor touches.
        ''' </summary>
        Public Overridable Property Numero As String
            Get
                Return MyBase.GetString(ColumnNames.Numero)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Numero, Value)
            End Set
        End Property

        Public Overridable Property Mes As String
            Get
                Return MyBase.GetString(ColumnNames.Mes)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Mes, Value)
            End Set
        End Property

        ''' <summary>
        ''' Anulado is held as Integer, matching the Int SqlParameter used for it in commands and
        ''' filters.
        ''' </summary>
        Public Overridable Property Anulado As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.Anulado)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.Anulado, Value)
            End Set
        End Property

        ''' <summary>
        ''' Fecha, Vencimiento and FECHACREACION are the three DateTime columns; each uses
        ''' GetDateTime and SetDateTime with its own column name.
        ''' </summary>
        Public Overridable Property Fecha As DateTime
            Get
                Return MyBase.GetDateTime(ColumnNames.Fecha)
            End Get
            Set(ByVal Value As DateTime)
                MyBase.SetDateTime(ColumnNames.Fecha, Value)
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

        Public Overridable Property Vencimiento As DateTime
            Get
                Return MyBase.GetDateTime(ColumnNames.Vencimiento)
            End Get
            Set(ByVal Value As DateTime)
                MyBase.SetDateTime(ColumnNames.Vencimiento, Value)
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

        Public Overridable Property Cuentacontable As String
            Get
                Return MyBase.GetString(ColumnNames.Cuentacontable)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Cuentacontable, Value)
            End Set
        End Property

        ''' <summary>
        ''' Valor is the only Decimal column, read and written through GetDecimal and SetDecimal.
        ''' </summary>
        Public Overridable Property Valor As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.Valor)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.Valor, Value)
            End Set
        End Property

        Public Overridable Property Espera As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.Espera)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.Espera, Value)
            End Set
        End Property

        Public Overridable Property FECHACREACION As DateTime
            Get
                Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
            End Get
            Set(ByVal Value As DateTime)
                MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
            End Set
        End Property

        Public Overridable Property CLAVEUSUARIO As String
            Get
                Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
            End Set
        End Property

        Public Overridable Property TRASLADO_PYG As Integer
            Get
                Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
            End Get
            Set(ByVal Value As Integer)
                MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
            End Set
        End Property

        Public Overridable Property NUM_DOC_ESPERA As String
            Get
                Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
            End Set
        End Property

        Public Overridable Property ZONA As String
            Get
                Return MyBase.GetString(ColumnNames.ZONA)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.ZONA, Value)
            End Set
        End Property

        Public Overridable Property DOCUMENTO As String
            Get
                Return MyBase.GetString(ColumnNames.DOCUMENTO)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.DOCUMENTO, Value)
            End Set
        End Property


#End Region  
	
#Region "String Properties" 

        ''' <summary>
        ''' String view of Numero. Getter and setter treat an empty string and a database null as
        ''' the same thing, so a text field bound to this property can round-trip nulls. Each s_
        ''' property in this class follows this shape.
        ''' </summary>
        Public Overridable Property s_Numero As String
            Get
                ' The null test comes first because the typed getter would not have a value to
                ' convert when the column holds null.
                If Me.IsColumnNull(ColumnNames.Numero) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Numero)
                End If
            End Get
            Set(ByVal Value As String)
                ' In Visual Basic, comparing a Nothing string with String.Empty using = is True,
                ' so assigning Nothing here also sets the column to null rather than converting.
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Numero)
                Else
                    ' The base converts the text for this column and the result is stored through
                    ' the typed Numero property, so any logic in an override of Numero also runs.
                    Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_Mes As String
            Get
                If Me.IsColumnNull(ColumnNames.Mes) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Mes)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Mes)
                Else
                    Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' For example, assigning "1" converts to the Integer 1 and stores it through Anulado,
        ''' while assigning "" stores null; reading back gives "1" or "" respectively.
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
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Anulado)
                Else
                    Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Non-empty text is turned into a DateTime by SetDateTimeAsString before it reaches Fecha;
        ''' an empty string stores null instead of any date.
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
                    Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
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

        Public Overridable Property s_Vencimiento As String
            Get
                If Me.IsColumnNull(ColumnNames.Vencimiento) Then
                    Return String.Empty
                Else
                    Return MyBase.GetDateTimeAsString(ColumnNames.Vencimiento)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Vencimiento)
                Else
                    Me.Vencimiento = MyBase.SetDateTimeAsString(ColumnNames.Vencimiento, Value)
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

        Public Overridable Property s_Cuentacontable As String
            Get
                If Me.IsColumnNull(ColumnNames.Cuentacontable) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Cuentacontable)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Cuentacontable)
                Else
                    Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Assigning "" stores null in Valor; any other text is converted by SetDecimalAsString and
        ''' written through the Decimal Valor property. A null Valor reads back as "".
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
                    Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_Espera As String
            Get
                If Me.IsColumnNull(ColumnNames.Espera) Then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.Espera)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Espera)
                Else
                    Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_FECHACREACION As String
            Get
                If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
                    Return String.Empty
                Else
                    Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.FECHACREACION)
                Else
                    Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_CLAVEUSUARIO As String
            Get
                If Me.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
                Else
                    Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_TRASLADO_PYG As String
            Get
                If Me.IsColumnNull(ColumnNames.TRASLADO_PYG) Then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_PYG)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
                Else
                    Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_NUM_DOC_ESPERA As String
            Get
                If Me.IsColumnNull(ColumnNames.NUM_DOC_ESPERA) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.NUM_DOC_ESPERA)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
                Else
                    Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, Value)
                End If
            End Set
        End Property

        Public Overridable Property s_ZONA As String
            Get
                If Me.IsColumnNull(ColumnNames.ZONA) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.ZONA)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.ZONA)
                Else
                    Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
                End If
            End Set
        End Property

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

#Region "Where Clause"
    ''' <summary>
    ''' Built on first access and kept until FlushData discards it, so conditions added through it
    ''' accumulate on the same Query across reads.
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
    ''' Shared by the Where property and FlushData; Nothing means no clause has been built since
    ''' creation or the last flush.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing	
#End Region	

#Region "Aggregate Clause"
        ''' <summary>
        ''' Mirror of WhereClause for aggregate parameters: cached per-column properties, a tear-off
        ''' that builds and registers a new AggregateParameter on each read, and a reset that clears
        ''' both sides.
        ''' </summary>
        Public Class AggregateClause

            Public Sub New(ByVal entity As BusinessEntity)
                Me._entity = entity
            End Sub
            
        ''' <summary>
        ''' Clears the sixteen aggregate caches and then flushes the Query's aggregate parameters,
        ''' keeping cache and Query in step for the same reason as WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _Numero_W = Nothing
        _Mes_W = Nothing
        _Anulado_W = Nothing
        _Fecha_W = Nothing
        _Nit_W = Nothing
        _Vencimiento_W = Nothing
        _Factura_W = Nothing
        _Cuentacontable_W = Nothing
        _Valor_W = Nothing
        _Espera_W = Nothing
        _FECHACREACION_W = Nothing
        _CLAVEUSUARIO_W = Nothing
        _TRASLADO_PYG_W = Nothing
        _NUM_DOC_ESPERA_W = Nothing
        _ZONA_W = Nothing
        _DOCUMENTO_W = Nothing
            ' Only aggregate parameters are flushed here; where parameters on the same Query are
            ' left untouched.
            Me._entity.Query.FlushAggregateParameters()

        End Sub
    	
            ''' <summary>
            ''' First read registers the parameter via TearOff and caches it; later reads return the
            ''' same object without adding another aggregate. Every column property of
            ''' AggregateClause follows this pattern.
            ''' </summary>
            Public ReadOnly Property Numero() As AggregateParameter 
                Get
                    If _Numero_W Is Nothing Then
                        _Numero_W = TearOff.Numero
                    End If
                    Return _Numero_W
                End Get
            End Property

            Public ReadOnly Property Mes() As AggregateParameter 
                Get
                    If _Mes_W Is Nothing Then
                        _Mes_W = TearOff.Mes
                    End If
                    Return _Mes_W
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

            Public ReadOnly Property Fecha() As AggregateParameter 
                Get
                    If _Fecha_W Is Nothing Then
                        _Fecha_W = TearOff.Fecha
                    End If
                    Return _Fecha_W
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

            Public ReadOnly Property Vencimiento() As AggregateParameter 
                Get
                    If _Vencimiento_W Is Nothing Then
                        _Vencimiento_W = TearOff.Vencimiento
                    End If
                    Return _Vencimiento_W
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

            Public ReadOnly Property Cuentacontable() As AggregateParameter 
                Get
                    If _Cuentacontable_W Is Nothing Then
                        _Cuentacontable_W = TearOff.Cuentacontable
                    End If
                    Return _Cuentacontable_W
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

            Public ReadOnly Property Espera() As AggregateParameter 
                Get
                    If _Espera_W Is Nothing Then
                        _Espera_W = TearOff.Espera
                    End If
                    Return _Espera_W
                End Get
            End Property

            Public ReadOnly Property FECHACREACION() As AggregateParameter 
                Get
                    If _FECHACREACION_W Is Nothing Then
                        _FECHACREACION_W = TearOff.FECHACREACION
                    End If
                    Return _FECHACREACION_W
                End Get
            End Property

            Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter 
                Get
                    If _CLAVEUSUARIO_W Is Nothing Then
                        _CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
                    End If
                    Return _CLAVEUSUARIO_W
                End Get
            End Property

            Public ReadOnly Property TRASLADO_PYG() As AggregateParameter 
                Get
                    If _TRASLADO_PYG_W Is Nothing Then
                        _TRASLADO_PYG_W = TearOff.TRASLADO_PYG
                    End If
                    Return _TRASLADO_PYG_W
                End Get
            End Property

            Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter 
                Get
                    If _NUM_DOC_ESPERA_W Is Nothing Then
                        _NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
                    End If
                    Return _NUM_DOC_ESPERA_W
                End Get
            End Property

            Public ReadOnly Property ZONA() As AggregateParameter 
                Get
                    If _ZONA_W Is Nothing Then
                        _ZONA_W = TearOff.ZONA
                    End If
                    Return _ZONA_W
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
            ''' One AggregateParameter slot per column; these have the same names as the WhereClause
            ''' slots but are separate fields of a separate class.
            ''' </summary>
            Private _Numero_W As AggregateParameter = Nothing
            Private _Mes_W As AggregateParameter = Nothing
            Private _Anulado_W As AggregateParameter = Nothing
            Private _Fecha_W As AggregateParameter = Nothing
            Private _Nit_W As AggregateParameter = Nothing
            Private _Vencimiento_W As AggregateParameter = Nothing
            Private _Factura_W As AggregateParameter = Nothing
            Private _Cuentacontable_W As AggregateParameter = Nothing
            Private _Valor_W As AggregateParameter = Nothing
            Private _Espera_W As AggregateParameter = Nothing
            Private _FECHACREACION_W As AggregateParameter = Nothing
            Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
            Private _TRASLADO_PYG_W As AggregateParameter = Nothing
            Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
            Private _ZONA_W As AggregateParameter = Nothing
            Private _DOCUMENTO_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Lazily created and reused; it holds only the back-reference to this clause.
        ''' </summary>
        Private _tearOff As TearOffAggregateParameter
        ''' <summary>
        ''' Same lazy pattern as WhereClause.TearOff, but builds AggregateParameter objects and
        ''' registers them through AddAggregateParameter.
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
        ''' The entity whose Query receives the aggregate parameters built by this clause.
        ''' </summary>
        Private _entity As BusinessEntity
	
        ''' <summary>
        ''' Each property here creates a new AggregateParameter from the column name and a fresh
        ''' SqlParameter and adds it to the Query at once, so reading one property twice adds two
        ''' aggregates on that column.
        ''' </summary>
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
		
	
            Public ReadOnly Property Numero() As AggregateParameter
                Get
                    ' No operand is passed, unlike the where tear-off; the column name and the
                    ' parameter template are the only inputs.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
                    ' Registration precedes any settings the caller makes on the returned
                    ' parameter.
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Mes() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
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

            Public ReadOnly Property Fecha() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, Parameters.Fecha)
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

            Public ReadOnly Property Vencimiento() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Vencimiento, Parameters.Vencimiento)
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

            Public ReadOnly Property Cuentacontable() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cuentacontable, Parameters.Cuentacontable)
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

            Public ReadOnly Property Espera() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FECHACREACION() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property TRASLADO_PYG() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADO_PYG, Parameters.TRASLADO_PYG)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ZONA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, Parameters.ZONA)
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
            ''' Reached through to get the clause's entity and its Query.
            ''' </summary>
            Private _clause as AggregateClause
        End Class

        End Class

    ''' <summary>
    ''' Created on first access and dropped by FlushData, so aggregates built before a flush are not
    ''' carried into the new clause.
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
        ''' Nothing until Aggregate is first read, and again after FlushData.
        ''' </summary>
        Private _aggregateClause as AggregateClause = Nothing

#End Region	

#Region "Fields" 
        ''' <summary>
        ''' Each property returns a new SqlParameter carrying the stored procedure parameter name,
        ''' SQL type and size for one column. A new object per read matters because ADO.NET lets a
        ''' SqlParameter belong to only one parameter collection at a time.
        ''' </summary>
        Protected class Parameters 
        
            Public Shared ReadOnly Property Numero As SqlParameter
                Get
                    ' Numero is sent as Char with size 12. With an explicit Size, SqlClient sends
                    ' at most that many characters of an input string, so a 15-character value
                    ' would reach the procedure as its first 12.
                    Return New SqlParameter("@Numero", SqlDbType.Char, 12)
                End Get
            End Property

            Public Shared ReadOnly Property Mes As SqlParameter
                Get
                    Return New SqlParameter("@Mes", SqlDbType.Char, 6)
                End Get
            End Property

            Public Shared ReadOnly Property Anulado As SqlParameter
                Get
                    ' Size 0 is given for the Int, DateTime and Decimal columns; fixed-length
                    ' types take their length from the type itself.
                    Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
                End Get
            End Property

            Public Shared ReadOnly Property Fecha As SqlParameter
                Get
                    Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
                End Get
            End Property

            Public Shared ReadOnly Property Nit As SqlParameter
                Get
                    Return New SqlParameter("@Nit", SqlDbType.Char, 20)
                End Get
            End Property

            Public Shared ReadOnly Property Vencimiento As SqlParameter
                Get
                    Return New SqlParameter("@Vencimiento", SqlDbType.DateTime, 0)
                End Get
            End Property

            Public Shared ReadOnly Property Factura As SqlParameter
                Get
                    ' Factura, Cuentacontable and NUM_DOC_ESPERA are VarChar while Numero, Mes,
                    ' Nit, CLAVEUSUARIO, ZONA and DOCUMENTO are Char; the sizes here set the
                    ' longest value sent for each.
                    Return New SqlParameter("@Factura", SqlDbType.VarChar, 12)
                End Get
            End Property

            Public Shared ReadOnly Property Cuentacontable As SqlParameter
                Get
                    Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
                End Get
            End Property

            Public Shared ReadOnly Property Valor As SqlParameter
                Get
                    ' No precision or scale is set on this Decimal parameter; only type and name
                    ' are given.
                    Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
                End Get
            End Property

            Public Shared ReadOnly Property Espera As SqlParameter
                Get
                    Return New SqlParameter("@Espera", SqlDbType.Int, 0)
                End Get
            End Property

            Public Shared ReadOnly Property FECHACREACION As SqlParameter
                Get
                    Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
                End Get
            End Property

            Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
                Get
                    Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
                End Get
            End Property

            Public Shared ReadOnly Property TRASLADO_PYG As SqlParameter
                Get
                    Return New SqlParameter("@TRASLADO_PYG", SqlDbType.Int, 0)
                End Get
            End Property

            Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
                Get
                    Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
                End Get
            End Property

            Public Shared ReadOnly Property ZONA As SqlParameter
                Get
                    Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
                End Get
            End Property

            Public Shared ReadOnly Property DOCUMENTO As SqlParameter
                Get
                    Return New SqlParameter("@DOCUMENTO", SqlDbType.Char, 12)
                End Get
            End Property


        End Class

        ''' <summary>
        ''' Database column names used as keys by every typed and string accessor and as
        ''' SourceColumn for command parameters. The first ten are lower-case while the properties
        ''' use initial capitals, so these strings differ from PropertyNames for those ten.
        ''' </summary>
        Public Class ColumnNames
            
            Public Const Numero As String = "numero"
            Public Const Mes As String = "mes"
            Public Const Anulado As String = "anulado"
            Public Const Fecha As String = "fecha"
            Public Const Nit As String = "nit"
            Public Const Vencimiento As String = "vencimiento"
            Public Const Factura As String = "factura"
            Public Const Cuentacontable As String = "cuentacontable"
            Public Const Valor As String = "valor"
            Public Const Espera As String = "espera"
            ''' <summary>
            ''' From here on the column and property names are identical strings, so the lookup
            ''' tables map these six to themselves.
            ''' </summary>
            Public Const FECHACREACION As String = "FECHACREACION"
            Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
            Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
            Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
            Public Const ZONA As String = "ZONA"
            Public Const DOCUMENTO As String = "DOCUMENTO"

            ''' <summary>
            ''' Translates a column name to its property name through a shared Hashtable filled on
            ''' the first call. For example, "numero" gives "Numero" and "ZONA" gives "ZONA".
            ''' </summary>
            Shared Public Function ToPropertyName(ByVal columnName As String) As String

                ' The table is built only once per process and then reused by all later calls.
                If ht Is Nothing Then

                    ht = new Hashtable
				
                    ht(Numero) = _gastos1_2000.PropertyNames.Numero
                    ht(Mes) = _gastos1_2000.PropertyNames.Mes
                    ht(Anulado) = _gastos1_2000.PropertyNames.Anulado
                    ht(Fecha) = _gastos1_2000.PropertyNames.Fecha
                    ht(Nit) = _gastos1_2000.PropertyNames.Nit
                    ht(Vencimiento) = _gastos1_2000.PropertyNames.Vencimiento
                    ht(Factura) = _gastos1_2000.PropertyNames.Factura
                    ht(Cuentacontable) = _gastos1_2000.PropertyNames.Cuentacontable
                    ht(Valor) = _gastos1_2000.PropertyNames.Valor
                    ht(Espera) = _gastos1_2000.PropertyNames.Espera
                    ht(FECHACREACION) = _gastos1_2000.PropertyNames.FECHACREACION
                    ht(CLAVEUSUARIO) = _gastos1_2000.PropertyNames.CLAVEUSUARIO
                    ht(TRASLADO_PYG) = _gastos1_2000.PropertyNames.TRASLADO_PYG
                    ht(NUM_DOC_ESPERA) = _gastos1_2000.PropertyNames.NUM_DOC_ESPERA
                    ht(ZONA) = _gastos1_2000.PropertyNames.ZONA
                    ht(DOCUMENTO) = _gastos1_2000.PropertyNames.DOCUMENTO

                End If

                ' The Hashtable indexer returns Nothing for a missing key, so an unknown name, or
                ' a known name in different letter case such as "Numero", comes back as Nothing
                ' rather than raising an error.
                Return CType(ht(columnName), String)

            End Function

            ''' <summary>
            ''' Shared cache for ToPropertyName; Nothing until the first call fills it.
            ''' </summary>
            Shared Private ht As Hashtable = Nothing         
        End Class

        ''' <summary>
        ''' Property names of the typed accessors, with ToColumnName for the reverse lookup.
        ''' </summary>
        Public Class PropertyNames
            
            Public Const Numero As String = "Numero"
            Public Const Mes As String = "Mes"
            Public Const Anulado As String = "Anulado"
            Public Const Fecha As String = "Fecha"
            Public Const Nit As String = "Nit"
            Public Const Vencimiento As String = "Vencimiento"
            Public Const Factura As String = "Factura"
            Public Const Cuentacontable As String = "Cuentacontable"
            Public Const Valor As String = "Valor"
            Public Const Espera As String = "Espera"
            Public Const FECHACREACION As String = "FECHACREACION"
            Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
            Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
            Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
            Public Const ZONA As String = "ZONA"
            Public Const DOCUMENTO As String = "DOCUMENTO"

            ''' <summary>
            ''' Reverse of ColumnNames.ToPropertyName, built lazily the same way. For example,
            ''' "Cuentacontable" gives "cuentacontable"; an unlisted name gives Nothing.
            ''' </summary>
            Shared Public Function ToColumnName(ByVal propertyName As String) As String

                If ht Is Nothing Then

                    ht = new Hashtable
				
                    ht(Numero) = _gastos1_2000.ColumnNames.Numero
                    ht(Mes) = _gastos1_2000.ColumnNames.Mes
                    ht(Anulado) = _gastos1_2000.ColumnNames.Anulado
                    ht(Fecha) = _gastos1_2000.ColumnNames.Fecha
                    ht(Nit) = _gastos1_2000.ColumnNames.Nit
                    ht(Vencimiento) = _gastos1_2000.ColumnNames.Vencimiento
                    ht(Factura) = _gastos1_2000.ColumnNames.Factura
                    ht(Cuentacontable) = _gastos1_2000.ColumnNames.Cuentacontable
                    ht(Valor) = _gastos1_2000.ColumnNames.Valor
                    ht(Espera) = _gastos1_2000.ColumnNames.Espera
                    ht(FECHACREACION) = _gastos1_2000.ColumnNames.FECHACREACION
                    ht(CLAVEUSUARIO) = _gastos1_2000.ColumnNames.CLAVEUSUARIO
                    ht(TRASLADO_PYG) = _gastos1_2000.ColumnNames.TRASLADO_PYG
                    ht(NUM_DOC_ESPERA) = _gastos1_2000.ColumnNames.NUM_DOC_ESPERA
                    ht(ZONA) = _gastos1_2000.ColumnNames.ZONA
                    ht(DOCUMENTO) = _gastos1_2000.ColumnNames.DOCUMENTO

                End If

                Return CType(ht(propertyName), String)

            End Function

            ''' <summary>
            ''' Shared cache for ToColumnName, separate from the one in ColumnNames.
            ''' </summary>
            Shared Private ht As Hashtable = Nothing         
        End Class

        ''' <summary>
        ''' Names of the s_ string properties, each the typed property name with the prefix "s_"; no
        ''' lookup method is provided for them.
        ''' </summary>
        Public Class StringPropertyNames
            
                Public Const Numero As String = "s_Numero"
                Public Const Mes As String = "s_Mes"
                Public Const Anulado As String = "s_Anulado"
                Public Const Fecha As String = "s_Fecha"
                Public Const Nit As String = "s_Nit"
                Public Const Vencimiento As String = "s_Vencimiento"
                Public Const Factura As String = "s_Factura"
                Public Const Cuentacontable As String = "s_Cuentacontable"
                Public Const Valor As String = "s_Valor"
                Public Const Espera As String = "s_Espera"
                Public Const FECHACREACION As String = "s_FECHACREACION"
                Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
                Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
                Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
                Public Const ZONA As String = "s_ZONA"
                Public Const DOCUMENTO As String = "s_DOCUMENTO"

        End Class

#End Region	
	
#Region "Stored Procedure Parameters" 

    ''' <summary>
    ''' Insert runs the Insert stored procedure with all sixteen column parameters, each bound to
    ''' the row's current value through SourceColumn.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_gastos1_2000Insert]" 

        ' Insert and Update share CreateParameters, so adding or removing a column must be done
        ' there to reach both commands.
        CreateParameters(cmd)
	
        Return cmd
	
    End Function
	
    ''' <summary>
    ''' Update sends the same sixteen parameters as Insert; the procedure receives the key Numero
    ''' alongside the other columns in the same call.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_gastos1_2000Update]" 

        CreateParameters(cmd)

        Return cmd
	
    End Function
	
    ''' <summary>
    ''' Delete needs only the key, so it binds just Numero instead of calling CreateParameters.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_gastos1_2000Delete]" 

        Dim p As SqlParameter
        ' Add returns the parameter it was given, so the SourceColumn and SourceVersion settings
        ' below apply to the instance held by the command.
        p = cmd.Parameters.Add(Parameters.Numero)
        p.SourceColumn = ColumnNames.Numero
        ' The key value is read from the row's Current version, the same version Insert and Update
        ' use.
        p.SourceVersion = DataRowVersion.Current

        Return cmd

    End Function	
	
    ''' <summary>
    ''' Adds one parameter per column to the command, in the order the columns are declared. With
    ''' CommandType.StoredProcedure, SqlClient passes parameters by name, so each name must match a
    ''' parameter of the procedure.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
    
        Dim p As SqlParameter
        ' SourceColumn ties this parameter to the "numero" column of the row being saved, so a
        ' data adapter fills in the value per row rather than the code setting it here.
        p = cmd.Parameters.Add(Parameters.Numero)
        p.SourceColumn = ColumnNames.Numero
        ' Current means the value as edited, not as originally loaded; each of the sixteen
        ' parameters uses this version.
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Mes)
        p.SourceColumn = ColumnNames.Mes
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Anulado)
        p.SourceColumn = ColumnNames.Anulado
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Fecha)
        p.SourceColumn = ColumnNames.Fecha
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Nit)
        p.SourceColumn = ColumnNames.Nit
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Vencimiento)
        p.SourceColumn = ColumnNames.Vencimiento
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Factura)
        p.SourceColumn = ColumnNames.Factura
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cuentacontable)
        p.SourceColumn = ColumnNames.Cuentacontable
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Valor)
        p.SourceColumn = ColumnNames.Valor
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Espera)
        p.SourceColumn = ColumnNames.Espera
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.FECHACREACION)
        p.SourceColumn = ColumnNames.FECHACREACION
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
        p.SourceColumn = ColumnNames.CLAVEUSUARIO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.TRASLADO_PYG)
        p.SourceColumn = ColumnNames.TRASLADO_PYG
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
        p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ZONA)
        p.SourceColumn = ColumnNames.ZONA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.DOCUMENTO)
        p.SourceColumn = ColumnNames.DOCUMENTO
        p.SourceVersion = DataRowVersion.Current


    End Sub	
	
#End Region	
	
End Class
