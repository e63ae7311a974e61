' Maps the compras2_2000 table onto a dOOdads SqlClientEntity: fourteen columns with an Int32 Id
' key, loaded and saved through stored procedures. The column properties and their s_ text twins
' read and write the current row through the base class. On the text side, an empty string stands
' for null. Where and Aggregate hand out per-column parameters that register on the entity's Query
' when read; they are cached on the clause and rebuilt after FlushData or a reset. On insert, the
' Id parameter is switched to output, so a value the procedure writes to @Id can flow back into
' the row. Update and delete send Id as input.
#Region "Namespaces"
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Purchase line items: the columns of dev_comp2_2000, which TBLDETALLESCOMPRAS also has; Numero as compras1_2000's key.
''' </summary>
Public MustInherit Class _compras2_2000
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Owns one cached WhereParameter per column of compras2_2000. The first read of a column
    ''' property builds the parameter through TearOff, which also adds it to the entity's Query.
    ''' Later reads return the same object without adding it again.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Built once per clause and kept for the clause's lifetime, which ends when FlushData
        ''' drops the clause. It is the route for adding a second, independent condition on a column
        ''' that already has a cached one.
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
        ''' Each property here is a factory with a side effect. A read creates a WhereParameter with
        ''' the Equal operand, binds it to a new SqlParameter from Parameters, and appends it to the
        ''' Query before returning it.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub


            Public ReadOnly Property Id() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Anulado is an Int column, so this condition compares integers through the Int
            ''' parameter built in Parameters.Anulado.
            ''' </summary>
            Public ReadOnly Property Anulado() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Numero conditions are sent through the fixed-length Char(12) parameter type.
            ''' </summary>
            Public ReadOnly Property Numero() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Referencia conditions carry a Char(20) parameter.
            ''' </summary>
            Public ReadOnly Property Referencia() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Descripcion is the only column sent as VarChar(40).
            ''' </summary>
            Public ReadOnly Property Descripcion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Valor, Cantidad, Descuento and Tarifaiva all build Decimal parameters; no size,
            ''' precision or scale is set for them here.
            ''' </summary>
            Public ReadOnly Property Valor() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Same pattern as Valor, on the cantidad column.
            ''' </summary>
            Public ReadOnly Property Cantidad() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Same Decimal pattern, on the descuento column.
            ''' </summary>
            Public ReadOnly Property Descuento() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Same Decimal pattern, on the tarifaiva column.
            ''' </summary>
            Public ReadOnly Property Tarifaiva() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Numeropedido and Numeroentrada share the VarChar(12) parameter shape.
            ''' </summary>
            Public ReadOnly Property Numeropedido() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numeropedido, Parameters.Numeropedido, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Built the same way as Numeropedido, on the numeroentrada column.
            ''' </summary>
            Public ReadOnly Property Numeroentrada() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Numeroentrada, Parameters.Numeroentrada, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Ccostos conditions are sent as VarChar(20).
            ''' </summary>
            Public ReadOnly Property Ccostos() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' UNIDADMEDIDA keeps an upper-case column name, unlike the lower-case names of the
            ''' earlier columns, and is sent as Char(15).
            ''' </summary>
            Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' ENSAMBLADO is the third Int column, after Id and Anulado. Like UNIDADMEDIDA, its
            ''' column name is upper case.
            ''' </summary>
            Public ReadOnly Property ENSAMBLADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back reference to the owning clause, used only to reach that clause's entity and its
            ''' Query.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' Lazy cache over TearOff.Id. The first read registers the condition; later reads hand
        ''' back the same object, so configuring it again changes the existing condition.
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
        ''' Cached the same way. Through this property only one Anulado condition can exist until
        ''' WhereClauseReset or FlushData runs.
        ''' </summary>
        Public ReadOnly Property Anulado() As WhereParameter 
            Get
                If _Anulado_W Is Nothing Then
                    _Anulado_W = TearOff.Anulado
                End If
                Return _Anulado_W
            End Get
        End Property

        ''' <summary>
        ''' Cached Numero condition. To add a second condition on numero, go through TearOff.Numero
        ''' instead.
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
        ''' Same lazy cache, for the referencia column.
        ''' </summary>
        Public ReadOnly Property Referencia() As WhereParameter 
            Get
                If _Referencia_W Is Nothing Then
                    _Referencia_W = TearOff.Referencia
                End If
                Return _Referencia_W
            End Get
        End Property

        ''' <summary>
        ''' Same lazy cache, for the descripcion column.
        ''' </summary>
        Public ReadOnly Property Descripcion() As WhereParameter 
            Get
                If _Descripcion_W Is Nothing Then
                    _Descripcion_W = TearOff.Descripcion
                End If
                Return _Descripcion_W
            End Get
        End Property

        ''' <summary>
        ''' Cached Valor condition. Two conditions on valor at once need a second read through
        ''' TearOff.Valor.
        ''' </summary>
        Public ReadOnly Property Valor() As WhereParameter 
            Get
                If _Valor_W Is Nothing Then
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
            End Get
        End Property

        ''' <summary>
        ''' Same lazy cache, for the cantidad column.
        ''' </summary>
        Public ReadOnly Property Cantidad() As WhereParameter 
            Get
                If _Cantidad_W Is Nothing Then
                    _Cantidad_W = TearOff.Cantidad
                End If
                Return _Cantidad_W
            End Get
        End Property

        ''' <summary>
        ''' Same lazy cache, for the descuento column.
        ''' </summary>
        Public ReadOnly Property Descuento() As WhereParameter 
            Get
                If _Descuento_W Is Nothing Then
                    _Descuento_W = TearOff.Descuento
                End If
                Return _Descuento_W
            End Get
        End Property

        ''' <summary>
        ''' Same lazy cache, for the tarifaiva column.
        ''' </summary>
        Public ReadOnly Property Tarifaiva() As WhereParameter 
            Get
                If _Tarifaiva_W Is Nothing Then
                    _Tarifaiva_W = TearOff.Tarifaiva
                End If
                Return _Tarifaiva_W
            End Get
        End Property

        ''' <summary>
        ''' Same lazy cache, for the numeropedido column.
        ''' </summary>
        Public ReadOnly Property Numeropedido() As WhereParameter 
            Get
                If _Numeropedido_W Is Nothing Then
                    _Numeropedido_W = TearOff.Numeropedido
                End If
                Return _Numeropedido_W
            End Get
        End Property

        ''' <summary>
        ''' Same lazy cache, for the numeroentrada column.
        ''' </summary>
        Public ReadOnly Property Numeroentrada() As WhereParameter 
            Get
                If _Numeroentrada_W Is Nothing Then
                    _Numeroentrada_W = TearOff.Numeroentrada
                End If
                Return _Numeroentrada_W
            End Get
        End Property

        ''' <summary>
        ''' Same lazy cache, for the ccostos column.
        ''' </summary>
        Public ReadOnly Property Ccostos() As WhereParameter 
            Get
                If _Ccostos_W Is Nothing Then
                    _Ccostos_W = TearOff.Ccostos
                End If
                Return _Ccostos_W
            End Get
        End Property

        ''' <summary>
        ''' Same lazy cache, on the upper-case UNIDADMEDIDA column.
        ''' </summary>
        Public ReadOnly Property UNIDADMEDIDA() As WhereParameter 
            Get
                If _UNIDADMEDIDA_W Is Nothing Then
                    _UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
                End If
                Return _UNIDADMEDIDA_W
            End Get
        End Property

        ''' <summary>
        ''' Same lazy cache, on the upper-case ENSAMBLADO column.
        ''' </summary>
        Public ReadOnly Property ENSAMBLADO() As WhereParameter 
            Get
                If _ENSAMBLADO_W Is Nothing Then
                    _ENSAMBLADO_W = TearOff.ENSAMBLADO
                End If
                Return _ENSAMBLADO_W
            End Get
        End Property

        ''' <summary>
        ''' One cache slot per column. Nothing means the cached property has not registered a
        ''' condition for that column since the clause was created or last reset.
        ''' </summary>
        Private _Id_W As WhereParameter = Nothing
        Private _Anulado_W As WhereParameter = Nothing
        Private _Numero_W As WhereParameter = Nothing
        Private _Referencia_W As WhereParameter = Nothing
        Private _Descripcion_W As WhereParameter = Nothing
        Private _Valor_W As WhereParameter = Nothing
        Private _Cantidad_W As WhereParameter = Nothing
        Private _Descuento_W As WhereParameter = Nothing
        Private _Tarifaiva_W As WhereParameter = Nothing
        Private _Numeropedido_W As WhereParameter = Nothing
        Private _Numeroentrada_W As WhereParameter = Nothing
        Private _Ccostos_W As WhereParameter = Nothing
        Private _UNIDADMEDIDA_W As WhereParameter = Nothing
        Private _ENSAMBLADO_W As WhereParameter = Nothing

        ''' <summary>
        ''' Every cache slot is set back to Nothing before the Query's where list is flushed. The
        ''' next cached read then builds and registers a new parameter instead of returning the old
        ''' object.
        ''' </summary>
        Public Sub WhereClauseReset()
		
            _Id_W = Nothing
            _Anulado_W = Nothing
            _Numero_W = Nothing
            _Referencia_W = Nothing
            _Descripcion_W = Nothing
            _Valor_W = Nothing
            _Cantidad_W = Nothing
            _Descuento_W = Nothing
            _Tarifaiva_W = Nothing
            _Numeropedido_W = Nothing
            _Numeroentrada_W = Nothing
            _Ccostos_W = Nothing
            _UNIDADMEDIDA_W = Nothing
            _ENSAMBLADO_W = Nothing
            Me._entity.Query.FlushWhereParameters()
			
        End Sub
	
        ''' <summary>
        ''' The entity whose Query receives every parameter this clause creates.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
    End Class

    ''' <summary>
    ''' Created on first access and shared by all later reads. FlushData resets the backing field
    ''' declared near the end of the class, so the next access starts with an empty cache.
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
    ''' Same structure as WhereClause, but for aggregates. Its parameters carry no comparison
    ''' operand and are registered through AddAggregateParameter.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Kept for the clause's lifetime. Each read of one of its properties adds another
        ''' aggregate on that column.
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
        ''' Every read builds an AggregateParameter on the column with a fresh SqlParameter and adds
        ''' it to the Query. The locals are named where, although they hold aggregates.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub


            ''' <summary>
            ''' Reading TearOff.Id twice gives two separate aggregates on id, each registered on the
            ''' Query.
            ''' </summary>
            Public ReadOnly Property Id() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Aggregate on the Int anulado column, built the same way.
            ''' </summary>
            Public ReadOnly Property Anulado() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, Parameters.Anulado)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Aggregate on numero, bound to a new Char(12) parameter.
            ''' </summary>
            Public ReadOnly Property Numero() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Referencia() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Referencia, Parameters.Referencia)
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

            ''' <summary>
            ''' Aggregate on the Decimal valor column. Cantidad, Descuento and Tarifaiva below
            ''' follow the same shape.
            ''' </summary>
            Public ReadOnly Property Valor() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cantidad() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cantidad, Parameters.Cantidad)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Descuento() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Descuento, Parameters.Descuento)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Tarifaiva() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Aggregate on numeropedido, bound to a VarChar(12) parameter.
            ''' </summary>
            Public ReadOnly Property Numeropedido() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numeropedido, Parameters.Numeropedido)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Numeroentrada() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numeroentrada, Parameters.Numeroentrada)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Ccostos() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ccostos, Parameters.Ccostos)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Aggregate on the upper-case UNIDADMEDIDA column.
            ''' </summary>
            Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Aggregate on ENSAMBLADO, the last column in this list.
            ''' </summary>
            Public ReadOnly Property ENSAMBLADO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back reference used only to reach the clause's entity and its Query.
            ''' </summary>
            Private _clause as AggregateClause
        End Class
#End Region	

        ''' <summary>
        ''' Cached aggregate on id. Repeated reads return one object, which is registered once.
        ''' </summary>
        Public ReadOnly Property Id() As AggregateParameter
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        ''' <summary>
        ''' Cached aggregate on anulado, reused until AggregateClauseReset or FlushData.
        ''' </summary>
        Public ReadOnly Property Anulado() As AggregateParameter
            Get
                If _Anulado_W Is Nothing Then
                    _Anulado_W = TearOff.Anulado
                End If
                Return _Anulado_W
            End Get
        End Property

        ''' <summary>
        ''' Cached aggregate on numero. A second aggregate on that column needs TearOff.Numero.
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
        ''' Same lazy cache, for the referencia column.
        ''' </summary>
        Public ReadOnly Property Referencia() As AggregateParameter
            Get
                If _Referencia_W Is Nothing Then
                    _Referencia_W = TearOff.Referencia
                End If
                Return _Referencia_W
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

        ''' <summary>
        ''' Same lazy cache, for the valor column.
        ''' </summary>
        Public ReadOnly Property Valor() As AggregateParameter
            Get
                If _Valor_W Is Nothing Then
                    _Valor_W = TearOff.Valor
                End If
                Return _Valor_W
            End Get
        End Property

        Public ReadOnly Property Cantidad() As AggregateParameter
            Get
                If _Cantidad_W Is Nothing Then
                    _Cantidad_W = TearOff.Cantidad
                End If
                Return _Cantidad_W
            End Get
        End Property

        Public ReadOnly Property Descuento() As AggregateParameter
            Get
                If _Descuento_W Is Nothing Then
                    _Descuento_W = TearOff.Descuento
                End If
                Return _Descuento_W
            End Get
        End Property

        Public ReadOnly Property Tarifaiva() As AggregateParameter
            Get
                If _Tarifaiva_W Is Nothing Then
                    _Tarifaiva_W = TearOff.Tarifaiva
                End If
                Return _Tarifaiva_W
            End Get
        End Property

        ''' <summary>
        ''' Same lazy cache, for the numeropedido column.
        ''' </summary>
        Public ReadOnly Property Numeropedido() As AggregateParameter
            Get
                If _Numeropedido_W Is Nothing Then
                    _Numeropedido_W = TearOff.Numeropedido
                End If
                Return _Numeropedido_W
            End Get
        End Property

        Public ReadOnly Property Numeroentrada() As AggregateParameter
            Get
                If _Numeroentrada_W Is Nothing Then
                    _Numeroentrada_W = TearOff.Numeroentrada
                End If
                Return _Numeroentrada_W
            End Get
        End Property

        Public ReadOnly Property Ccostos() As AggregateParameter
            Get
                If _Ccostos_W Is Nothing Then
                    _Ccostos_W = TearOff.Ccostos
                End If
                Return _Ccostos_W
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

        ''' <summary>
        ''' Same lazy cache, for the ENSAMBLADO column.
        ''' </summary>
        Public ReadOnly Property ENSAMBLADO() As AggregateParameter
            Get
                If _ENSAMBLADO_W Is Nothing Then
                    _ENSAMBLADO_W = TearOff.ENSAMBLADO
                End If
                Return _ENSAMBLADO_W
            End Get
        End Property

        ''' <summary>
        ''' One cache slot per column. Nothing means no aggregate is held for that column in the
        ''' cache.
        ''' </summary>
        Private _Id_W As AggregateParameter = Nothing
        Private _Anulado_W As AggregateParameter = Nothing
        Private _Numero_W As AggregateParameter = Nothing
        Private _Referencia_W As AggregateParameter = Nothing
        Private _Descripcion_W As AggregateParameter = Nothing
        Private _Valor_W As AggregateParameter = Nothing
        Private _Cantidad_W As AggregateParameter = Nothing
        Private _Descuento_W As AggregateParameter = Nothing
        Private _Tarifaiva_W As AggregateParameter = Nothing
        Private _Numeropedido_W As AggregateParameter = Nothing
        Private _Numeroentrada_W As AggregateParameter = Nothing
        Private _Ccostos_W As AggregateParameter = Nothing
        Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
        Private _ENSAMBLADO_W As AggregateParameter = Nothing

        ''' <summary>
        ''' All fourteen slots are cleared before the Query's aggregate list is flushed, so no
        ''' cached read returns an object created before the reset.
        ''' </summary>
        Public Sub AggregateClauseReset()

            _Id_W = Nothing
            _Anulado_W = Nothing
            _Numero_W = Nothing
            _Referencia_W = Nothing
            _Descripcion_W = Nothing
            _Valor_W = Nothing
            _Cantidad_W = Nothing
            _Descuento_W = Nothing
            _Tarifaiva_W = Nothing
            _Numeropedido_W = Nothing
            _Numeroentrada_W = Nothing
            _Ccostos_W = Nothing
            _UNIDADMEDIDA_W = Nothing
            _ENSAMBLADO_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        ''' <summary>
        ''' The entity that owns the Query these aggregates are added to.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
    End Class
	
    ''' <summary>
    ''' Built lazily like Where, and discarded by FlushData through the field declared near the end
    ''' of the class.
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
    ''' The table name compras2_2000 is set both as the query source and as the mapping name.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "compras2_2000"
        Me.MappingName = "compras2_2000"
    End Sub

    ''' <summary>
    ''' Defers entirely to the base AddNew.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' Drops both clause objects before the base flush, so parameters cached in the old clauses are
    ''' no longer returned by Where or Aggregate.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
		
    ''' <summary>
    ''' Passes no parameters. The procedure name is the schema prefix plus
    ''' proc_compras2_2000LoadAll, inside brackets, and the Boolean is whatever LoadFromSql reports.
    ''' </summary>
    Public Function LoadAll() As Boolean
	
        Dim parameters As ListDictionary = Nothing	
	
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_compras2_2000LoadAll]", parameters, CommandType.StoredProcedure)
		
    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal Id As Int32) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_compras2_2000.Parameters.Id, Id)
		
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_compras2_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function

    #Region "Parameters"
    ''' <summary>
    ''' Every read returns a new SqlParameter, so each command gets its own instance; SqlClient
    ''' rejects one parameter placed in two collections. The sizes here decide how string values are
    ''' typed when sent.
    ''' </summary>
    Protected class Parameters 
		
        Public Shared ReadOnly Property Id As SqlParameter
            Get
                ' Size 0 has no effect on Int parameters, which have a fixed width.
                Return New SqlParameter("@Id", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Anulado As SqlParameter
            Get
                Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Numero As SqlParameter
            Get
                ' Numero is typed Char(12), which is fixed length, while the pedido and entrada
                ' numbers below are VarChar(12).
                Return New SqlParameter("@Numero", SqlDbType.Char, 12)
            End Get
        End Property

        Public Shared ReadOnly Property Referencia As SqlParameter
            Get
                Return New SqlParameter("@Referencia", SqlDbType.Char, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Descripcion As SqlParameter
            Get
                ' The size caps how much of a longer Descripcion string is sent.
                Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
            End Get
        End Property

        Public Shared ReadOnly Property Valor As SqlParameter
            Get
                ' This Decimal parameter sets neither precision nor scale; Cantidad, Descuento and
                ' Tarifaiva use the same shape.
                Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Cantidad As SqlParameter
            Get
                Return New SqlParameter("@Cantidad", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Descuento As SqlParameter
            Get
                Return New SqlParameter("@Descuento", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Tarifaiva As SqlParameter
            Get
                Return New SqlParameter("@Tarifaiva", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Numeropedido As SqlParameter
            Get
                Return New SqlParameter("@Numeropedido", SqlDbType.VarChar, 12)
            End Get
        End Property

        Public Shared ReadOnly Property Numeroentrada As SqlParameter
            Get
                Return New SqlParameter("@Numeroentrada", SqlDbType.VarChar, 12)
            End Get
        End Property

        Public Shared ReadOnly Property Ccostos As SqlParameter
            Get
                Return New SqlParameter("@Ccostos", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
            Get
                ' Char(15), fixed length like Numero and Referencia.
                Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
            End Get
        End Property

        Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
            Get
                ' ENSAMBLADO shares the Int shape of Id and Anulado.
                Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
            End Get
        End Property

    End Class
    #End Region	

    #Region "ColumnNames"
    ''' <summary>
    ''' Database column names. All but UNIDADMEDIDA and ENSAMBLADO are lower case, so they differ
    ''' from the property names only in the case of the first letter.
    ''' </summary>
    Public class ColumnNames
		
        Public Const Id As String = "id"
        Public Const Anulado As String = "anulado"
        Public Const Numero As String = "numero"
        Public Const Referencia As String = "referencia"
        Public Const Descripcion As String = "descripcion"
        Public Const Valor As String = "valor"
        Public Const Cantidad As String = "cantidad"
        Public Const Descuento As String = "descuento"
        Public Const Tarifaiva As String = "tarifaiva"
        Public Const Numeropedido As String = "numeropedido"
        Public Const Numeroentrada As String = "numeroentrada"
        Public Const Ccostos As String = "ccostos"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"

        ''' <summary>
        ''' Lazily builds a shared, case-sensitive Hashtable from column name to property name. For
        ''' example, ToPropertyName("numeropedido") returns "Numeropedido", while
        ''' ToPropertyName("Numeropedido") finds no key and returns Nothing, as does any unknown
        ''' name.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing then
			
                ht = new Hashtable
				
                ht(Id) = _compras2_2000.PropertyNames.Id
                ht(Anulado) = _compras2_2000.PropertyNames.Anulado
                ht(Numero) = _compras2_2000.PropertyNames.Numero
                ht(Referencia) = _compras2_2000.PropertyNames.Referencia
                ht(Descripcion) = _compras2_2000.PropertyNames.Descripcion
                ht(Valor) = _compras2_2000.PropertyNames.Valor
                ht(Cantidad) = _compras2_2000.PropertyNames.Cantidad
                ht(Descuento) = _compras2_2000.PropertyNames.Descuento
                ht(Tarifaiva) = _compras2_2000.PropertyNames.Tarifaiva
                ht(Numeropedido) = _compras2_2000.PropertyNames.Numeropedido
                ht(Numeroentrada) = _compras2_2000.PropertyNames.Numeroentrada
                ht(Ccostos) = _compras2_2000.PropertyNames.Ccostos
                ht(UNIDADMEDIDA) = _compras2_2000.PropertyNames.UNIDADMEDIDA
                ht(ENSAMBLADO) = _compras2_2000.PropertyNames.ENSAMBLADO

            End If
            Return CType(ht(columnName), String)

        End Function
		
        ''' <summary>
        ''' Shared by all instances. It is built once, on the first ToPropertyName call, and is
        ''' never cleared.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing		
    End Class
    #End Region	
	
    #Region "PropertyNames"
    ''' <summary>
    ''' Property names of the typed accessors below. For the lower-case columns, each is the column
    ''' name with its first letter upper-cased.
    ''' </summary>
    Public class PropertyNames
		
        Public Const Id As String = "Id"
        Public Const Anulado As String = "Anulado"
        Public Const Numero As String = "Numero"
        Public Const Referencia As String = "Referencia"
        Public Const Descripcion As String = "Descripcion"
        Public Const Valor As String = "Valor"
        Public Const Cantidad As String = "Cantidad"
        Public Const Descuento As String = "Descuento"
        Public Const Tarifaiva As String = "Tarifaiva"
        Public Const Numeropedido As String = "Numeropedido"
        Public Const Numeroentrada As String = "Numeroentrada"
        Public Const Ccostos As String = "Ccostos"
        Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
        Public Const ENSAMBLADO As String = "ENSAMBLADO"

        ''' <summary>
        ''' Reverse map, built lazily in its own shared table. For example, ToColumnName("Id")
        ''' returns "id", and ToColumnName("id") returns Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht is Nothing then
			
                ht = new Hashtable
				
                ht(Id) = _compras2_2000.ColumnNames.Id
                ht(Anulado) = _compras2_2000.ColumnNames.Anulado
                ht(Numero) = _compras2_2000.ColumnNames.Numero
                ht(Referencia) = _compras2_2000.ColumnNames.Referencia
                ht(Descripcion) = _compras2_2000.ColumnNames.Descripcion
                ht(Valor) = _compras2_2000.ColumnNames.Valor
                ht(Cantidad) = _compras2_2000.ColumnNames.Cantidad
                ht(Descuento) = _compras2_2000.ColumnNames.Descuento
                ht(Tarifaiva) = _compras2_2000.ColumnNames.Tarifaiva
                ht(Numeropedido) = _compras2_2000.ColumnNames.Numeropedido
                ht(Numeroentrada) = _compras2_2000.ColumnNames.Numeroentrada
                ht(Ccostos) = _compras2_2000.ColumnNames.Ccostos
                ht(UNIDADMEDIDA) = _compras2_2000.ColumnNames.UNIDADMEDIDA
                ht(ENSAMBLADO) = _compras2_2000.ColumnNames.ENSAMBLADO

            End If
            Return CType(ht(propertyName), String)

        End Function
		
        ''' <summary>
        ''' Kept separate from the table in ColumnNames, so each direction is built only when it is
        ''' first asked for.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing	
    End Class
    #End Region	

    #Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ text properties, each one the property name with an s_ prefix.
    ''' </summary>
    Public class StringPropertyNames
		
        Public Const Id As String = "s_Id"
        Public Const Anulado As String = "s_Anulado"
        Public Const Numero As String = "s_Numero"
        Public Const Referencia As String = "s_Referencia"
        Public Const Descripcion As String = "s_Descripcion"
        Public Const Valor As String = "s_Valor"
        Public Const Cantidad As String = "s_Cantidad"
        Public Const Descuento As String = "s_Descuento"
        Public Const Tarifaiva As String = "s_Tarifaiva"
        Public Const Numeropedido As String = "s_Numeropedido"
        Public Const Numeroentrada As String = "s_Numeroentrada"
        Public Const Ccostos As String = "s_Ccostos"
        Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
        Public Const ENSAMBLADO As String = "s_ENSAMBLADO"

    End Class
    #End Region		
	
    #Region "Properties" 
        Public Overridable Property Id As Int32
            Get
                Return MyBase.GetInteger(ColumnNames.Id)
            End Get
            Set(ByVal Value As Int32)
                MyBase.SetInteger(ColumnNames.Id, Value)
            End Set
        End Property

        ''' <summary>
        ''' Int32 column, read and written through the same integer helpers as Id.
        ''' </summary>
        Public Overridable Property Anulado As Int32
            Get
                Return MyBase.GetInteger(ColumnNames.Anulado)
            End Get
            Set(ByVal Value As Int32)
                MyBase.SetInteger(ColumnNames.Anulado, Value)
            End Set
        End Property

        ''' <summary>
        ''' Text columns go through GetString and SetString on the lower-case column name.
        ''' </summary>
        Public Overridable Property Numero As String
            Get
                Return MyBase.GetString(ColumnNames.Numero)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Numero, Value)
            End Set
        End Property

        Public Overridable Property Referencia As String
            Get
                Return MyBase.GetString(ColumnNames.Referencia)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Referencia, Value)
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
        ''' Decimal columns use GetDecimal and SetDecimal; Cantidad, Descuento and Tarifaiva follow
        ''' the same pattern.
        ''' </summary>
        Public Overridable Property Valor As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.Valor)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.Valor, Value)
            End Set
        End Property

        Public Overridable Property Cantidad As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.Cantidad)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.Cantidad, Value)
            End Set
        End Property

        Public Overridable Property Descuento As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.Descuento)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.Descuento, Value)
            End Set
        End Property

        Public Overridable Property Tarifaiva As Decimal
            Get
                Return MyBase.GetDecimal(ColumnNames.Tarifaiva)
            End Get
            Set(ByVal Value As Decimal)
                MyBase.SetDecimal(ColumnNames.Tarifaiva, Value)
            End Set
        End Property

        Public Overridable Property Numeropedido As String
            Get
                Return MyBase.GetString(ColumnNames.Numeropedido)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Numeropedido, Value)
            End Set
        End Property

        Public Overridable Property Numeroentrada As String
            Get
                Return MyBase.GetString(ColumnNames.Numeroentrada)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Numeroentrada, Value)
            End Set
        End Property

        Public Overridable Property Ccostos As String
            Get
                Return MyBase.GetString(ColumnNames.Ccostos)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.Ccostos, Value)
            End Set
        End Property

        Public Overridable Property UNIDADMEDIDA As String
            Get
                Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
            End Get
            Set(ByVal Value As String)
                MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
            End Set
        End Property

        ''' <summary>
        ''' Third Int32 column, read and written on the upper-case ENSAMBLADO name.
        ''' </summary>
        Public Overridable Property ENSAMBLADO As Int32
            Get
                Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
            End Get
            Set(ByVal Value As Int32)
                MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
            End Set
        End Property


	#End Region  
	
	#Region "String Properties" 
    
        ''' <summary>
        ''' Text view of id, where a null column reads as an empty string. On write, "" sets the
        ''' column to null, and so does Nothing, because VB's = treats them as equal. Any other text
        ''' is converted by the base integer helper and stored through Id.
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
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Id)
                Else
                    Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same null rule. Text that is not empty, even a lone space, goes to the integer
        ''' conversion instead of becoming null.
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
        ''' String columns also pass through GetStringAsString and SetStringAsString and keep the
        ''' empty-means-null rule. So an empty Numero cannot be stored as an empty string through
        ''' this property; it becomes null.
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
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Numero)
                Else
                    Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same rule for referencia: "" becomes null, and null reads back as "".
        ''' </summary>
        Public Overridable Property s_Referencia As String
            Get
                If Me.IsColumnNull(ColumnNames.Referencia) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Referencia)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Referencia)
                Else
                    Me.Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same rule for descripcion. Any non-empty text is handed to the base string helper before
        ''' being stored through Descripcion.
        ''' </summary>
        Public Overridable Property s_Descripcion As String
            Get
                If Me.IsColumnNull(ColumnNames.Descripcion) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Descripcion)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Descripcion)
                Else
                    Me.Descripcion = MyBase.SetStringAsString(ColumnNames.Descripcion, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Decimal text view. Converting the text is left to the base SetDecimalAsString, and its
        ''' result is stored through Valor.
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

        ''' <summary>
        ''' Same decimal text handling, for cantidad.
        ''' </summary>
        Public Overridable Property s_Cantidad As String
            Get
                If Me.IsColumnNull(ColumnNames.Cantidad) Then
                    Return String.Empty
                Else
                    Return MyBase.GetDecimalAsString(ColumnNames.Cantidad)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Cantidad)
                Else
                    Me.Cantidad = MyBase.SetDecimalAsString(ColumnNames.Cantidad, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same decimal text handling, for descuento.
        ''' </summary>
        Public Overridable Property s_Descuento As String
            Get
                If Me.IsColumnNull(ColumnNames.Descuento) Then
                    Return String.Empty
                Else
                    Return MyBase.GetDecimalAsString(ColumnNames.Descuento)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Descuento)
                Else
                    Me.Descuento = MyBase.SetDecimalAsString(ColumnNames.Descuento, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same decimal text handling, for tarifaiva.
        ''' </summary>
        Public Overridable Property s_Tarifaiva As String
            Get
                If Me.IsColumnNull(ColumnNames.Tarifaiva) Then
                    Return String.Empty
                Else
                    Return MyBase.GetDecimalAsString(ColumnNames.Tarifaiva)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Tarifaiva)
                Else
                    Me.Tarifaiva = MyBase.SetDecimalAsString(ColumnNames.Tarifaiva, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same string text handling, for numeropedido.
        ''' </summary>
        Public Overridable Property s_Numeropedido As String
            Get
                If Me.IsColumnNull(ColumnNames.Numeropedido) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Numeropedido)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Numeropedido)
                Else
                    Me.Numeropedido = MyBase.SetStringAsString(ColumnNames.Numeropedido, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same string text handling, for numeroentrada.
        ''' </summary>
        Public Overridable Property s_Numeroentrada As String
            Get
                If Me.IsColumnNull(ColumnNames.Numeroentrada) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Numeroentrada)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Numeroentrada)
                Else
                    Me.Numeroentrada = MyBase.SetStringAsString(ColumnNames.Numeroentrada, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same string text handling, for ccostos.
        ''' </summary>
        Public Overridable Property s_Ccostos As String
            Get
                If Me.IsColumnNull(ColumnNames.Ccostos) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.Ccostos)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.Ccostos)
                Else
                    Me.Ccostos = MyBase.SetStringAsString(ColumnNames.Ccostos, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same string text handling, for UNIDADMEDIDA.
        ''' </summary>
        Public Overridable Property s_UNIDADMEDIDA As String
            Get
                If Me.IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
                    Return String.Empty
                Else
                    Return MyBase.GetStringAsString(ColumnNames.UNIDADMEDIDA)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
                Else
                    Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Integer text view of ENSAMBLADO, with the same null rule as s_Id and s_Anulado.
        ''' </summary>
        Public Overridable Property s_ENSAMBLADO As String
            Get
                If Me.IsColumnNull(ColumnNames.ENSAMBLADO) Then
                    Return String.Empty
                Else
                    Return MyBase.GetIntegerAsString(ColumnNames.ENSAMBLADO)
                End If
            End Get
            Set(ByVal Value As String)
                If String.Empty = value Then
                    Me.SetColumnNull(ColumnNames.ENSAMBLADO)
                Else
                    Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
                End If
            End Set
        End Property

	#End Region  	
	

    #Region "Where Clause"
    ''' <summary>
    ''' Backing field for Where, declared apart from the clause class. It is Nothing until the first
    ''' Where read and again after FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
    #End Region  	

    #Region "Aggregate Clause"
    ''' <summary>
    ''' Backing field for Aggregate, with the same lifetime as the where clause field.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
    #End Region  	

    Protected Overrides Function GetInsertCommand() as IDbCommand
	
        Dim cmd As SqlCommand = new SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_compras2_2000Insert]"
        Me.CreateParameters(cmd)
			
        Dim p As SqlParameter
        p = cmd.Parameters(_compras2_2000.Parameters.Id.ParameterName)
        p.Direction = ParameterDirection.Output
			
        Return cmd
   
    End Function
	
    ''' <summary>
    ''' Id is sent as a plain input here, taken from the Current version like every other column.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() as IDbCommand
	
        Dim cmd As SqlCommand = new SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_compras2_2000Update]"
        Me.CreateParameters(cmd)
        
        Return cmd
   
    End Function	
   
    Protected Overrides Function GetDeleteCommand() as IDbCommand
	
        Dim cmd As SqlCommand = new SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_compras2_2000Delete]"
		
        Dim p As SqlParameter
        p = cmd.Parameters.Add(_compras2_2000.Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current

        Return cmd
   
    End Function	
	
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Anulado)
        p.SourceColumn = ColumnNames.Anulado
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Numero)
        p.SourceColumn = ColumnNames.Numero
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Referencia)
        p.SourceColumn = ColumnNames.Referencia
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Descripcion)
        p.SourceColumn = ColumnNames.Descripcion
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Valor)
        p.SourceColumn = ColumnNames.Valor
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Cantidad)
        p.SourceColumn = ColumnNames.Cantidad
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Descuento)
        p.SourceColumn = ColumnNames.Descuento
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Tarifaiva)
        p.SourceColumn = ColumnNames.Tarifaiva
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Numeropedido)
        p.SourceColumn = ColumnNames.Numeropedido
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Numeroentrada)
        p.SourceColumn = ColumnNames.Numeroentrada
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Ccostos)
        p.SourceColumn = ColumnNames.Ccostos
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
        p.SourceColumn = ColumnNames.UNIDADMEDIDA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
        p.SourceColumn = ColumnNames.ENSAMBLADO
        p.SourceVersion = DataRowVersion.Current
	
    End Sub

End Class
