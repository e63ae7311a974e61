' Maps the EntradasAjustes_Encabezado table onto a dOOdads SqlClientEntity. It gives typed and
' text-based accessors for its 17 columns, plus stored-procedure commands for loading and saving
' rows. Reads and writes go by column name through the base class getters and setters, and the s_
' properties turn a null column into an empty string and back. Query conditions flow from Where or
' Aggregate, through a lazily made tear-off, into the entity's Query, and each clause caches one
' parameter per column until its reset method clears that cache. FlushData drops both clause
' objects, so the next access to either starts from an empty cache.
#Region "Namespace Imports"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

''' <summary>
''' Declared MustInherit, so it is only used through a derived class. That class inherits the
''' constructor that binds QuerySource and MappingName, and it can override any of the Overridable
''' accessors or LoadByPrimaryKey. Every column-level member below is keyed by the constants in
''' ColumnNames, so renaming a column means changing that constant and the matching Parameters entry
''' together.
''' </summary>
Public MustInherit Class _EntradasAjustes_Encabezado
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Holds at most one cached WhereParameter per column for one entity. The first read of a
    ''' column property creates the parameter through TearOff and adds it to the entity's Query.
    ''' Later reads of the same property return that same object without adding anything. The cache
    ''' lasts until WhereClauseReset runs or until FlushData discards the whole clause.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Unlike the cached properties of WhereClause, every property read here builds a brand-new
        ''' WhereParameter and adds it to the query at once. Reading TearOff.VALOR twice therefore
        ''' puts two separate conditions on VALOR, which lets a caller put more than one condition
        ''' on the same column.
        ''' </summary>
        Public class TearOffWhereParameter

            ''' <summary>
            ''' Keeps the owning clause so that each property can reach the entity through
            ''' _clause._entity. That field is private to WhereClause but visible here because this
            ''' class is nested inside it.
            ''' </summary>
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
	
            Public ReadOnly Property NUMERO() As WhereParameter
                Get
                    ' The column name comes from ColumnNames and a fresh SqlParameter comes from
                    ' Parameters.NUMERO, typed VarChar with size 20. The operand is set to Equal
                    ' at construction, and the caller can adjust the returned object afterwards.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
                    ' The add happens inside the getter, so merely reading the property changes
                    ' the parameter list held by the entity's Query. This is true whether or not
                    ' the caller then uses the returned object.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property MES() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.MES, Parameters.MES, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ANULADO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FECHA() As WhereParameter
                Get
                    ' FECHA gets a DateTime parameter with size 0 from Parameters.FECHA; apart
                    ' from the column it follows the same create-then-add steps as NUMERO.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHA, Parameters.FECHA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ESPERA() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ESPERA, Parameters.ESPERA, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIONES() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES, WhereParameter.Operand.Equal)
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

            Public ReadOnly Property CUENTADEBITO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTADEBITO, Parameters.CUENTADEBITO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CUENTACREDITO() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CUENTACREDITO, Parameters.CUENTACREDITO, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property VALOR() As WhereParameter
                Get
                    ' VALOR is paired with a Decimal SqlParameter, and no precision or scale is
                    ' set on it in Parameters.VALOR.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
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

            Public ReadOnly Property CODIGOPROD() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGOPROD, Parameters.CODIGOPROD, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PLANPROD() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PLANPROD, Parameters.PLANPROD, WhereParameter.Operand.Equal)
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

	
            ''' <summary>
            ''' This is the only link from the tear-off back to the entity. It is set once in the
            ''' constructor and never replaced.
            ''' </summary>
            Private _clause as WhereClause
        End Class
#End Region
		
        ''' <summary>
        ''' The first read goes through TearOff.NUMERO, which creates the parameter and adds it to
        ''' the query. That parameter is stored in _NUMERO_W, so a second read of Where.NUMERO
        ''' returns the same instance and adds nothing more. The result is one condition per column,
        ''' however many times the property is read.
        ''' </summary>
        Public ReadOnly Property NUMERO() As WhereParameter 
            Get
                ' A Nothing field means no NUMERO condition has been created since the clause was
                ' made or last reset.
                If _NUMERO_W Is Nothing Then
                    _NUMERO_W = TearOff.NUMERO
                End If
                Return _NUMERO_W
            End Get
        End Property

        Public ReadOnly Property MES() As WhereParameter 
            Get
                If _MES_W Is Nothing Then
                    _MES_W = TearOff.MES
                End If
                Return _MES_W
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

        Public ReadOnly Property FECHA() As WhereParameter 
            Get
                If _FECHA_W Is Nothing Then
                    _FECHA_W = TearOff.FECHA
                End If
                Return _FECHA_W
            End Get
        End Property

        Public ReadOnly Property ESPERA() As WhereParameter 
            Get
                If _ESPERA_W Is Nothing Then
                    _ESPERA_W = TearOff.ESPERA
                End If
                Return _ESPERA_W
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONES() As WhereParameter 
            Get
                If _OBSERVACIONES_W Is Nothing Then
                    _OBSERVACIONES_W = TearOff.OBSERVACIONES
                End If
                Return _OBSERVACIONES_W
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

        Public ReadOnly Property CUENTADEBITO() As WhereParameter 
            Get
                If _CUENTADEBITO_W Is Nothing Then
                    _CUENTADEBITO_W = TearOff.CUENTADEBITO
                End If
                Return _CUENTADEBITO_W
            End Get
        End Property

        Public ReadOnly Property CUENTACREDITO() As WhereParameter 
            Get
                If _CUENTACREDITO_W Is Nothing Then
                    _CUENTACREDITO_W = TearOff.CUENTACREDITO
                End If
                Return _CUENTACREDITO_W
            End Get
        End Property

        ''' <summary>
        ''' This follows the same cache-or-create pattern as NUMERO; with a Decimal column, setting
        ''' this parameter twice overwrites the single condition rather than adding a second one.
        ''' </summary>
        Public ReadOnly Property VALOR() As WhereParameter 
            Get
                If _VALOR_W Is Nothing Then
                    _VALOR_W = TearOff.VALOR
                End If
                Return _VALOR_W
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

        Public ReadOnly Property CODIGOPROD() As WhereParameter 
            Get
                If _CODIGOPROD_W Is Nothing Then
                    _CODIGOPROD_W = TearOff.CODIGOPROD
                End If
                Return _CODIGOPROD_W
            End Get
        End Property

        Public ReadOnly Property PLANPROD() As WhereParameter 
            Get
                If _PLANPROD_W Is Nothing Then
                    _PLANPROD_W = TearOff.PLANPROD
                End If
                Return _PLANPROD_W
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

        ''' <summary>
        ''' There is one cache slot per column. All of them start as Nothing and are filled only by
        ''' their own property getter, so the set of non-Nothing fields matches the columns this
        ''' clause has added to the query since the last reset.
        ''' </summary>
        Private _NUMERO_W As WhereParameter = Nothing
        Private _MES_W As WhereParameter = Nothing
        Private _ANULADO_W As WhereParameter = Nothing
        Private _FECHA_W As WhereParameter = Nothing
        Private _ESPERA_W As WhereParameter = Nothing
        Private _OBSERVACIONES_W As WhereParameter = Nothing
        Private _BODEGA_W As WhereParameter = Nothing
        Private _CUENTADEBITO_W As WhereParameter = Nothing
        Private _CUENTACREDITO_W As WhereParameter = Nothing
        Private _VALOR_W As WhereParameter = Nothing
        Private _FECHACREACION_W As WhereParameter = Nothing
        Private _CLAVEUSUARIO_W As WhereParameter = Nothing
        Private _TRASLADO_PYG_W As WhereParameter = Nothing
        Private _CODIGOPROD_W As WhereParameter = Nothing
        Private _PLANPROD_W As WhereParameter = Nothing
        Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
        Private _ZONA_W As WhereParameter = Nothing

	
        ''' <summary>
        ''' Clears every cached WhereParameter and then calls FlushWhereParameters on the same Query
        ''' object that the tear-off added to. Clearing the fields makes the next property read
        ''' create and add a fresh parameter. Leaving one field out would let that column hand back
        ''' an instance from before the reset.
        ''' </summary>
        Public Sub WhereClauseReset()

            _NUMERO_W = Nothing
            _MES_W = Nothing
            _ANULADO_W = Nothing
            _FECHA_W = Nothing
            _ESPERA_W = Nothing
            _OBSERVACIONES_W = Nothing
            _BODEGA_W = Nothing
            _CUENTADEBITO_W = Nothing
            _CUENTACREDITO_W = Nothing
            _VALOR_W = Nothing
            _FECHACREACION_W = Nothing
            _CLAVEUSUARIO_W = Nothing
            _TRASLADO_PYG_W = Nothing
            _CODIGOPROD_W = Nothing
            _PLANPROD_W = Nothing
            _NUM_DOC_ESPERA_W = Nothing
            _ZONA_W = Nothing
            ' The flush goes through the entity reference captured at construction, so it acts on
            ' the query of the entity this clause was built for.
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' Typed as BusinessEntity rather than this class, because the clause only needs the Query
        ''' member. It is assigned once, from the Where property of the owning entity.
        ''' </summary>
        Private _entity As BusinessEntity
        ''' <summary>
        ''' Created on first use by the TearOff property and then reused for the life of this
        ''' clause.
        ''' </summary>
        Private _tearOff As TearOffWhereParameter
		
        ''' <summary>
        ''' Only the entity's Where property calls this, passing Me, so each entity owns at most one
        ''' WhereClause at a time.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Lazily creates a single tear-off per clause. Every property read on the returned object
        ''' still adds a new parameter, so code that wants two conditions on one column, such as
        ''' both ends of a FECHA range, reads TearOff.FECHA twice.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property
    End Class 
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate columns. It builds AggregateParameter objects, which take
    ''' no operand, and hands them to the query through AddAggregateParameter. It keeps its own
    ''' cache of one parameter per column, which AggregateClauseReset clears.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
        ''' <summary>
        ''' Every property read creates a new AggregateParameter and adds it to the query. Reading
        ''' TearOff.VALOR twice therefore adds two aggregate entries on VALOR.
        ''' </summary>
        Public class TearOffAggregateParameter

            ''' <summary>
            ''' Stores the owning clause; the properties reach the entity's Query through
            ''' _clause._entity, which this nested class can see.
            ''' </summary>
            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
		
	
            Public ReadOnly Property NUMERO() As AggregateParameter
                Get
                    ' The local is named where even though it holds an AggregateParameter. It
                    ' pairs the column name with a fresh VarChar(20) SqlParameter from
                    ' Parameters.NUMERO.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
                    ' As with the where tear-off, the add happens during the property read itself,
                    ' not when the caller later sets anything on the returned object.
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property MES() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MES, Parameters.MES)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ANULADO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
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

            Public ReadOnly Property ESPERA() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ESPERA, Parameters.ESPERA)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property OBSERVACIONES() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES)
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

            Public ReadOnly Property CUENTADEBITO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTADEBITO, Parameters.CUENTADEBITO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property CUENTACREDITO() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CUENTACREDITO, Parameters.CUENTACREDITO)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property VALOR() As AggregateParameter
                Get
                    ' VALOR is the only Decimal column; its aggregate parameter is built the same
                    ' way as every other column here.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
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

            Public ReadOnly Property CODIGOPROD() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGOPROD, Parameters.CODIGOPROD)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property PLANPROD() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PLANPROD, Parameters.PLANPROD)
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


            ''' <summary>
            ''' This is the back-reference to the owning AggregateClause. It is set once in the
            ''' constructor.
            ''' </summary>
            Private _clause as AggregateClause
        End Class
#End Region
		
        ''' <summary>
        ''' Cached counterpart of TearOff.NUMERO. The first read creates and adds the parameter;
        ''' later reads return the stored instance, so at most one NUMERO aggregate comes from this
        ''' property per reset cycle.
        ''' </summary>
        Public ReadOnly Property NUMERO() As AggregateParameter 
            Get
                If _NUMERO_W Is Nothing Then
                    _NUMERO_W = TearOff.NUMERO
                End If
                Return _NUMERO_W
            End Get
        End Property

        Public ReadOnly Property MES() As AggregateParameter 
            Get
                If _MES_W Is Nothing Then
                    _MES_W = TearOff.MES
                End If
                Return _MES_W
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

        Public ReadOnly Property FECHA() As AggregateParameter 
            Get
                If _FECHA_W Is Nothing Then
                    _FECHA_W = TearOff.FECHA
                End If
                Return _FECHA_W
            End Get
        End Property

        Public ReadOnly Property ESPERA() As AggregateParameter 
            Get
                If _ESPERA_W Is Nothing Then
                    _ESPERA_W = TearOff.ESPERA
                End If
                Return _ESPERA_W
            End Get
        End Property

        Public ReadOnly Property OBSERVACIONES() As AggregateParameter 
            Get
                If _OBSERVACIONES_W Is Nothing Then
                    _OBSERVACIONES_W = TearOff.OBSERVACIONES
                End If
                Return _OBSERVACIONES_W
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

        Public ReadOnly Property CUENTADEBITO() As AggregateParameter 
            Get
                If _CUENTADEBITO_W Is Nothing Then
                    _CUENTADEBITO_W = TearOff.CUENTADEBITO
                End If
                Return _CUENTADEBITO_W
            End Get
        End Property

        Public ReadOnly Property CUENTACREDITO() As AggregateParameter 
            Get
                If _CUENTACREDITO_W Is Nothing Then
                    _CUENTACREDITO_W = TearOff.CUENTACREDITO
                End If
                Return _CUENTACREDITO_W
            End Get
        End Property

        ''' <summary>
        ''' The same cache-or-create pattern as NUMERO; repeated reads of Aggregate.VALOR keep
        ''' referring to one entry.
        ''' </summary>
        Public ReadOnly Property VALOR() As AggregateParameter 
            Get
                If _VALOR_W Is Nothing Then
                    _VALOR_W = TearOff.VALOR
                End If
                Return _VALOR_W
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

        Public ReadOnly Property CODIGOPROD() As AggregateParameter 
            Get
                If _CODIGOPROD_W Is Nothing Then
                    _CODIGOPROD_W = TearOff.CODIGOPROD
                End If
                Return _CODIGOPROD_W
            End Get
        End Property

        Public ReadOnly Property PLANPROD() As AggregateParameter 
            Get
                If _PLANPROD_W Is Nothing Then
                    _PLANPROD_W = TearOff.PLANPROD
                End If
                Return _PLANPROD_W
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

        ''' <summary>
        ''' Each field mirrors one column's aggregate property. It is Nothing until that property is
        ''' first read and again after AggregateClauseReset.
        ''' </summary>
        Private _NUMERO_W As AggregateParameter = Nothing
        Private _MES_W As AggregateParameter = Nothing
        Private _ANULADO_W As AggregateParameter = Nothing
        Private _FECHA_W As AggregateParameter = Nothing
        Private _ESPERA_W As AggregateParameter = Nothing
        Private _OBSERVACIONES_W As AggregateParameter = Nothing
        Private _BODEGA_W As AggregateParameter = Nothing
        Private _CUENTADEBITO_W As AggregateParameter = Nothing
        Private _CUENTACREDITO_W As AggregateParameter = Nothing
        Private _VALOR_W As AggregateParameter = Nothing
        Private _FECHACREACION_W As AggregateParameter = Nothing
        Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
        Private _TRASLADO_PYG_W As AggregateParameter = Nothing
        Private _CODIGOPROD_W As AggregateParameter = Nothing
        Private _PLANPROD_W As AggregateParameter = Nothing
        Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
        Private _ZONA_W As AggregateParameter = Nothing

	
        ''' <summary>
        ''' Clears all 17 cached aggregate parameters, then calls FlushAggregateParameters on the
        ''' same Query the tear-off added to. After the reset, the next read of any property creates
        ''' and adds a new parameter rather than returning an old one.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _NUMERO_W = Nothing
        _MES_W = Nothing
        _ANULADO_W = Nothing
        _FECHA_W = Nothing
        _ESPERA_W = Nothing
        _OBSERVACIONES_W = Nothing
        _BODEGA_W = Nothing
        _CUENTADEBITO_W = Nothing
        _CUENTACREDITO_W = Nothing
        _VALOR_W = Nothing
        _FECHACREACION_W = Nothing
        _CLAVEUSUARIO_W = Nothing
        _TRASLADO_PYG_W = Nothing
        _CODIGOPROD_W = Nothing
        _PLANPROD_W = Nothing
        _NUM_DOC_ESPERA_W = Nothing
        _ZONA_W = Nothing
            ' The flush uses the entity captured by the constructor, which is the same one whose
            ' Query received the parameters.
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        ''' <summary>
        ''' Set once by the constructor from the entity's Aggregate property; only its Query member
        ''' is used.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
		
        ''' <summary>
        ''' Only the entity's Aggregate property calls this, passing Me, so there is one
        ''' AggregateClause per entity until FlushData drops it.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Creates the tear-off on first access and returns the same one afterwards. Reading the
        ''' same column twice through it yields two aggregate entries, while the cached properties
        ''' above yield one.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property
    End Class 
#End Region	

#Region "Constructor"

    ''' <summary>
    ''' Both QuerySource and MappingName are set to the table name so that the base class reads and
    ''' maps the same source. The stored-procedure names below are built separately and do not
    ''' depend on these values.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "EntradasAjustes_Encabezado"
        Me.MappingName = "EntradasAjustes_Encabezado"
    End Sub

#End Region	

#Region "Methods"


    ''' <summary>
    ''' Only forwards to the base AddNew. No column receives a default here, so a new row starts
    ''' with whatever the base class sets, and any defaults belong in a derived class override.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub
	
    ''' <summary>
    ''' Sets both clause references to Nothing before the base flush. The next access to Where or
    ''' Aggregate then builds a new clause with an empty cache, instead of handing out parameter
    ''' objects created for the previous data.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
		
    ''' <summary>
    ''' Passes no parameter list and calls a load-all stored procedure. Its name is built by placing
    ''' the SchemaStoredProcedure prefix and the procedure name together inside one pair of square
    ''' brackets. The Boolean result is whatever LoadFromSql returns.
    ''' </summary>
    Public Function LoadAll() As Boolean

        Dim parameters As ListDictionary = Nothing
        

        Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_EntradasAjustes_EncabezadoLoadAll]", parameters, CommandType.StoredProcedure)

    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal NUMERO As String) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        ' The ListDictionary key is a fresh SqlParameter from Parameters.NUMERO and the value is
        ' the caller's string. LoadFromSql receives both the name and the VarChar(20) type from
        ' that key.
        parameters.Add(_EntradasAjustes_Encabezado.Parameters.NUMERO, NUMERO)


        ' The procedure name is built the same way as in LoadAll. Changing SchemaStoredProcedure
        ' changes the target of both load calls and of the insert, update and delete commands.
        Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_EntradasAjustes_EncabezadoLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
    End Function

    
#End Region

#Region "Properties"
    
    ''' <summary>
    ''' Typed access to the current row's NUMERO column through the base GetString and SetString, by
    ''' column name. The s_NUMERO property further down is the one that turns a null column into an
    ''' empty string.
    ''' </summary>
    Public Overridable Property NUMERO as String 
        Get
            Return MyBase.GetString(ColumnNames.NUMERO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.NUMERO, Value)
        End Set
    End Property

    Public Overridable Property MES as String 
        Get
            Return MyBase.GetString(ColumnNames.MES)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.MES, Value)
        End Set
    End Property

    ''' <summary>
    ''' ANULADO is read and written as an Integer through the base integer accessors. Its parameter
    ''' in Parameters is SqlDbType.Int.
    ''' </summary>
    Public Overridable Property ANULADO as Integer 
        Get
            Return MyBase.GetInteger(ColumnNames.ANULADO)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.ANULADO, Value)
        End Set
    End Property

    ''' <summary>
    ''' FECHA is held as DateTime and sent as SqlDbType.DateTime. FECHACREACION uses the same
    ''' pairing.
    ''' </summary>
    Public Overridable Property FECHA as DateTime 
        Get
            Return MyBase.GetDateTime(ColumnNames.FECHA)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.FECHA, Value)
        End Set
    End Property

    Public Overridable Property ESPERA as Integer 
        Get
            Return MyBase.GetInteger(ColumnNames.ESPERA)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.ESPERA, Value)
        End Set
    End Property

    Public Overridable Property OBSERVACIONES as String 
        Get
            Return MyBase.GetString(ColumnNames.OBSERVACIONES)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
        End Set
    End Property

    Public Overridable Property BODEGA as String 
        Get
            Return MyBase.GetString(ColumnNames.BODEGA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.BODEGA, Value)
        End Set
    End Property

    Public Overridable Property CUENTADEBITO as String 
        Get
            Return MyBase.GetString(ColumnNames.CUENTADEBITO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CUENTADEBITO, Value)
        End Set
    End Property

    Public Overridable Property CUENTACREDITO as String 
        Get
            Return MyBase.GetString(ColumnNames.CUENTACREDITO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CUENTACREDITO, Value)
        End Set
    End Property

    ''' <summary>
    ''' VALOR is the only Decimal column. Its value goes through GetDecimal and SetDecimal, and its
    ''' command parameter is SqlDbType.Decimal with no precision or scale set.
    ''' </summary>
    Public Overridable Property VALOR as Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.VALOR)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.VALOR, Value)
        End Set
    End Property

    Public Overridable Property FECHACREACION as DateTime 
        Get
            Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
        End Get
        Set(ByVal Value As DateTime)
            MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
        End Set
    End Property

    Public Overridable Property CLAVEUSUARIO as String 
        Get
            Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
        End Set
    End Property

    ''' <summary>
    ''' TRASLADO_PYG is an Integer column handled the same way as ANULADO and ESPERA.
    ''' </summary>
    Public Overridable Property TRASLADO_PYG as Integer 
        Get
            Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
        End Get
        Set(ByVal Value As Integer)
            MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
        End Set
    End Property

    Public Overridable Property CODIGOPROD as String 
        Get
            Return MyBase.GetString(ColumnNames.CODIGOPROD)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CODIGOPROD, Value)
        End Set
    End Property

    Public Overridable Property PLANPROD as String 
        Get
            Return MyBase.GetString(ColumnNames.PLANPROD)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.PLANPROD, Value)
        End Set
    End Property

    Public Overridable Property NUM_DOC_ESPERA as String 
        Get
            Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
        End Set
    End Property

    Public Overridable Property ZONA as String 
        Get
            Return MyBase.GetString(ColumnNames.ZONA)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.ZONA, Value)
        End Set
    End Property


#End Region	

#Region "String Properties"


    ''' <summary>
    ''' The getter checks for null first and returns String.Empty for it; otherwise it asks the base
    ''' class for the column formatted as text. The setter reverses this: an empty string nulls the
    ''' column, and any other text is converted by SetStringAsString and assigned through the typed
    ''' NUMERO property. Because that assignment goes through Me.NUMERO, an override of NUMERO in a
    ''' derived class also runs for text writes.
    ''' </summary>
    Public Overridable Property s_NUMERO As String
        Get
            If Me.IsColumnNull(ColumnNames.NUMERO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.NUMERO)
            End If
        End Get
        Set(ByVal Value As String)
            ' In Visual Basic, comparing Nothing with String.Empty using = gives True. Assigning
            ' either Nothing or an empty string to s_NUMERO therefore takes this branch and stores
            ' a null.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.NUMERO)
            Else
                ' The converted value is written twice in effect: the base call receives the
                ' column name and text, and the typed setter then stores the result it returns.
                Me.NUMERO = MyBase.SetStringAsString(ColumnNames.NUMERO, value)
            End If
        End Set
    End Property

    Public Overridable Property s_MES As String
        Get
            If Me.IsColumnNull(ColumnNames.MES) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.MES)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.MES)
            Else
                Me.MES = MyBase.SetStringAsString(ColumnNames.MES, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' For an Integer column the text is converted by SetIntegerAsString. For example, s_ANULADO =
    ''' "1" sets ANULADO to 1, and s_ANULADO = "" nulls it. Reading back a null ANULADO gives an
    ''' empty string rather than 0.
    ''' </summary>
    Public Overridable Property s_ANULADO As String
        Get
            If Me.IsColumnNull(ColumnNames.ANULADO) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.ANULADO)
            Else
                Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null FECHA reads back as String.Empty. Other values are formatted by GetDateTimeAsString,
    ''' and text written here is converted by SetDateTimeAsString before it reaches the DateTime
    ''' property.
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
                Me.FECHA = MyBase.SetDateTimeAsString(ColumnNames.FECHA, value)
            End If
        End Set
    End Property

    Public Overridable Property s_ESPERA As String
        Get
            If Me.IsColumnNull(ColumnNames.ESPERA) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.ESPERA)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.ESPERA)
            Else
                Me.ESPERA = MyBase.SetIntegerAsString(ColumnNames.ESPERA, value)
            End If
        End Set
    End Property

    Public Overridable Property s_OBSERVACIONES As String
        Get
            If Me.IsColumnNull(ColumnNames.OBSERVACIONES) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.OBSERVACIONES)
            Else
                Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, value)
            End If
        End Set
    End Property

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
                Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, value)
            End If
        End Set
    End Property

    Public Overridable Property s_CUENTADEBITO As String
        Get
            If Me.IsColumnNull(ColumnNames.CUENTADEBITO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CUENTADEBITO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.CUENTADEBITO)
            Else
                Me.CUENTADEBITO = MyBase.SetStringAsString(ColumnNames.CUENTADEBITO, value)
            End If
        End Set
    End Property

    Public Overridable Property s_CUENTACREDITO As String
        Get
            If Me.IsColumnNull(ColumnNames.CUENTACREDITO) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CUENTACREDITO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.CUENTACREDITO)
            Else
                Me.CUENTACREDITO = MyBase.SetStringAsString(ColumnNames.CUENTACREDITO, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Text-to-Decimal round trip for VALOR. For example, s_VALOR = "12.5" is converted by
    ''' SetDecimalAsString and stored through the VALOR setter, while s_VALOR = "" leaves VALOR
    ''' null. A null VALOR reads back as an empty string, so callers can tell null apart from 0.
    ''' </summary>
    Public Overridable Property s_VALOR As String
        Get
            If Me.IsColumnNull(ColumnNames.VALOR) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.VALOR)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.VALOR)
            Else
                Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, value)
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
                Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, value)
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
                Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-to-empty mapping as the other Integer columns; an empty string nulls TRASLADO_PYG
    ''' rather than setting it to 0.
    ''' </summary>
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
                Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, value)
            End If
        End Set
    End Property

    Public Overridable Property s_CODIGOPROD As String
        Get
            If Me.IsColumnNull(ColumnNames.CODIGOPROD) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CODIGOPROD)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.CODIGOPROD)
            Else
                Me.CODIGOPROD = MyBase.SetStringAsString(ColumnNames.CODIGOPROD, value)
            End If
        End Set
    End Property

    Public Overridable Property s_PLANPROD As String
        Get
            If Me.IsColumnNull(ColumnNames.PLANPROD) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.PLANPROD)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.PLANPROD)
            Else
                Me.PLANPROD = MyBase.SetStringAsString(ColumnNames.PLANPROD, value)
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
                Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' The last column in the s_ set. Like every other s_ property, it treats an empty string and
    ''' Nothing alike as a request to store null.
    ''' </summary>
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
                Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, value)
            End If
        End Set
    End Property


#End Region  

#Region "Where Clause"
    ''' <summary>
    ''' Nothing until Where is first read, and reset to Nothing by FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
	
    ''' <summary>
    ''' Lazily creates the WhereClause bound to this entity and returns that same object until
    ''' FlushData clears the field. Cached parameters therefore persist across reads of Where.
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
    ''' Nothing until Aggregate is first read, and cleared again by FlushData.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
	
    ''' <summary>
    ''' Creates the AggregateClause on first access and reuses it afterwards, the same way as Where.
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
    ''' Builds a stored-procedure command for inserts, with the procedure name in the same bracketed
    ''' form as the loads. No connection or transaction is attached here. CreateParameters binds all
    ''' 17 columns to the current row values, so the insert procedure must declare parameters with
    ''' matching names.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand	
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_EntradasAjustes_EncabezadoInsert]"
        
        Me.CreateParameters(cmd)
        
        Return cmd
        
    End Function
    
    ''' <summary>
    ''' Uses the same parameter set as the insert, every one bound to the Current version of its
    ''' row. The update procedure therefore receives the row's present NUMERO along with every other
    ''' column.
    ''' </summary>
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_EntradasAjustes_EncabezadoUpdate]"
        
        Me.CreateParameters(cmd)
        
        Return cmd
    
    End Function	
    
    ''' <summary>
    ''' Only NUMERO is sent, so the delete procedure identifies the row by that key alone. The other
    ''' columns play no part in the delete.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_EntradasAjustes_EncabezadoDelete]"

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.NUMERO)
        p.SourceColumn = ColumnNames.NUMERO
        ' The Current row version is used for the key here, the same version the update command
        ' uses.
        p.SourceVersion = DataRowVersion.Current


        Return cmd
    
    End Function	
	
    ''' <summary>
    ''' Adds one parameter per column, each paired with its column through SourceColumn so that
    ''' values are taken from the row being saved. For a stored-procedure command, SqlClient matches
    ''' parameters by name, so the names in Parameters must equal the procedure's parameter names.
    ''' The order of the Add calls does not matter for that match.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
        Dim p As SqlParameter
        ' Parameters.NUMERO returns a new SqlParameter on each read. This matters because one
        ' SqlParameter instance cannot belong to two parameter collections, and the insert and
        ' update commands each need their own.
        p = cmd.Parameters.Add(Parameters.NUMERO)
        p.SourceColumn = ColumnNames.NUMERO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.MES)
        p.SourceColumn = ColumnNames.MES
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ANULADO)
        p.SourceColumn = ColumnNames.ANULADO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.FECHA)
        p.SourceColumn = ColumnNames.FECHA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ESPERA)
        p.SourceColumn = ColumnNames.ESPERA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
        p.SourceColumn = ColumnNames.OBSERVACIONES
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.BODEGA)
        p.SourceColumn = ColumnNames.BODEGA
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CUENTADEBITO)
        p.SourceColumn = ColumnNames.CUENTADEBITO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.CUENTACREDITO)
        p.SourceColumn = ColumnNames.CUENTACREDITO
        p.SourceVersion = DataRowVersion.Current

        ' The VALOR parameter is added with no precision or scale beyond what Parameters.VALOR
        ' sets.
        p = cmd.Parameters.Add(Parameters.VALOR)
        p.SourceColumn = ColumnNames.VALOR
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

        p = cmd.Parameters.Add(Parameters.CODIGOPROD)
        p.SourceColumn = ColumnNames.CODIGOPROD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.PLANPROD)
        p.SourceColumn = ColumnNames.PLANPROD
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
        p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
        p.SourceVersion = DataRowVersion.Current

        ' ZONA is the last of the 17 parameters, which matches the number of typed properties and
        ' ColumnNames constants.
        p = cmd.Parameters.Add(Parameters.ZONA)
        p.SourceColumn = ColumnNames.ZONA
        p.SourceVersion = DataRowVersion.Current


    End Sub	
	
#Region "Parameters"
    ''' <summary>
    ''' Each property builds a new SqlParameter with its name, SQL type and size every time it is
    ''' read, so the same definition can be used by several commands and ListDictionaries. The size
    ''' is 0 for Int, DateTime and Decimal, whose storage size is fixed by the type.
    ''' </summary>
    Protected class Parameters 
        
        Public Shared ReadOnly Property NUMERO As SqlParameter
            Get
                ' An input value longer than the Size set here is truncated to that length when
                ' sent. A 25-character NUMERO would therefore reach the server as its first 20
                ' characters.
                Return New SqlParameter("@NUMERO", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property MES As SqlParameter
            Get
                Return New SqlParameter("@MES", SqlDbType.VarChar, 6)
            End Get
        End Property

        Public Shared ReadOnly Property ANULADO As SqlParameter
            Get
                Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property FECHA As SqlParameter
            Get
                Return New SqlParameter("@FECHA", SqlDbType.DateTime, 0)
            End Get
        End Property

        Public Shared ReadOnly Property ESPERA As SqlParameter
            Get
                Return New SqlParameter("@ESPERA", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
            Get
                ' OBSERVACIONES is the widest text column, at VarChar 80.
                Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 80)
            End Get
        End Property

        Public Shared ReadOnly Property BODEGA As SqlParameter
            Get
                ' BODEGA is fixed-length Char 3, unlike the VarChar columns. ZONA uses the same
                ' type and length.
                Return New SqlParameter("@BODEGA", SqlDbType.Char, 3)
            End Get
        End Property

        Public Shared ReadOnly Property CUENTADEBITO As SqlParameter
            Get
                Return New SqlParameter("@CUENTADEBITO", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property CUENTACREDITO As SqlParameter
            Get
                Return New SqlParameter("@CUENTACREDITO", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property VALOR As SqlParameter
            Get
                ' Size 0 with no precision or scale set, so the Decimal value goes out with
                ' whatever precision and scale SqlClient infers from the value.
                Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property FECHACREACION As SqlParameter
            Get
                Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
            End Get
        End Property

        Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
            Get
                Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.VarChar, 50)
            End Get
        End Property

        Public Shared ReadOnly Property TRASLADO_PYG As SqlParameter
            Get
                Return New SqlParameter("@TRASLADO_PYG", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property CODIGOPROD As SqlParameter
            Get
                ' CODIGOPROD and PLANPROD are both fixed-length Char 10.
                Return New SqlParameter("@CODIGOPROD", SqlDbType.Char, 10)
            End Get
        End Property

        Public Shared ReadOnly Property PLANPROD As SqlParameter
            Get
                Return New SqlParameter("@PLANPROD", SqlDbType.Char, 10)
            End Get
        End Property

        Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
            Get
                ' NUM_DOC_ESPERA is VarChar 12, shorter than the 20 allowed for NUMERO.
                Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
            End Get
        End Property

        Public Shared ReadOnly Property ZONA As SqlParameter
            Get
                Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
            End Get
        End Property

    End Class
#End Region	

#Region "ColumnNames"
    ''' <summary>
    ''' Holds the database column names used as keys by every getter, setter, where and aggregate
    ''' parameter, and SourceColumn binding in this class.
    ''' </summary>
    Public class ColumnNames
        
        Public Const NUMERO As String = "NUMERO"
        Public Const MES As String = "MES"
        Public Const ANULADO As String = "ANULADO"
        Public Const FECHA As String = "FECHA"
        Public Const ESPERA As String = "ESPERA"
        Public Const OBSERVACIONES As String = "OBSERVACIONES"
        Public Const BODEGA As String = "BODEGA"
        Public Const CUENTADEBITO As String = "CUENTADEBITO"
        Public Const CUENTACREDITO As String = "CUENTACREDITO"
        Public Const VALOR As String = "VALOR"
        Public Const FECHACREACION As String = "FECHACREACION"
        Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
        Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
        Public Const CODIGOPROD As String = "CODIGOPROD"
        Public Const PLANPROD As String = "PLANPROD"
        Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
        Public Const ZONA As String = "ZONA"

        ''' <summary>
        ''' Builds the shared lookup table on the first call and reuses it afterwards. Each column
        ''' name currently maps to an identical property name, so ToPropertyName("VALOR") returns
        ''' "VALOR". A name not in the table returns Nothing, because the Hashtable indexer yields
        ''' Nothing for a missing key.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String
            If ht Is Nothing Then
		
                ht = new Hashtable
				
                ht(NUMERO) = _EntradasAjustes_Encabezado.PropertyNames.NUMERO
                ht(MES) = _EntradasAjustes_Encabezado.PropertyNames.MES
                ht(ANULADO) = _EntradasAjustes_Encabezado.PropertyNames.ANULADO
                ht(FECHA) = _EntradasAjustes_Encabezado.PropertyNames.FECHA
                ht(ESPERA) = _EntradasAjustes_Encabezado.PropertyNames.ESPERA
                ht(OBSERVACIONES) = _EntradasAjustes_Encabezado.PropertyNames.OBSERVACIONES
                ht(BODEGA) = _EntradasAjustes_Encabezado.PropertyNames.BODEGA
                ht(CUENTADEBITO) = _EntradasAjustes_Encabezado.PropertyNames.CUENTADEBITO
                ht(CUENTACREDITO) = _EntradasAjustes_Encabezado.PropertyNames.CUENTACREDITO
                ht(VALOR) = _EntradasAjustes_Encabezado.PropertyNames.VALOR
                ht(FECHACREACION) = _EntradasAjustes_Encabezado.PropertyNames.FECHACREACION
                ht(CLAVEUSUARIO) = _EntradasAjustes_Encabezado.PropertyNames.CLAVEUSUARIO
                ht(TRASLADO_PYG) = _EntradasAjustes_Encabezado.PropertyNames.TRASLADO_PYG
                ht(CODIGOPROD) = _EntradasAjustes_Encabezado.PropertyNames.CODIGOPROD
                ht(PLANPROD) = _EntradasAjustes_Encabezado.PropertyNames.PLANPROD
                ht(NUM_DOC_ESPERA) = _EntradasAjustes_Encabezado.PropertyNames.NUM_DOC_ESPERA
                ht(ZONA) = _EntradasAjustes_Encabezado.PropertyNames.ZONA

            End If
            
            ' Hashtable keys are compared case-sensitively by default, so "valor" does not find
            ' the "VALOR" entry and the result is Nothing.
            Return CType(ht(columnName), String)
			
        End Function
        
        ''' <summary>
        ''' Shared across all instances and filled once by ToPropertyName; it is never cleared.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing		 
    End Class
#End Region	
	
#Region "PropertyNames"
    ''' <summary>
    ''' Holds the names of the typed properties. Today these match the column names one for one, and
    ''' ToColumnName maps each back to its ColumnNames constant.
    ''' </summary>
    Public class PropertyNames
        
        Public Const NUMERO As String = "NUMERO"
        Public Const MES As String = "MES"
        Public Const ANULADO As String = "ANULADO"
        Public Const FECHA As String = "FECHA"
        Public Const ESPERA As String = "ESPERA"
        Public Const OBSERVACIONES As String = "OBSERVACIONES"
        Public Const BODEGA As String = "BODEGA"
        Public Const CUENTADEBITO As String = "CUENTADEBITO"
        Public Const CUENTACREDITO As String = "CUENTACREDITO"
        Public Const VALOR As String = "VALOR"
        Public Const FECHACREACION As String = "FECHACREACION"
        Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
        Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
        Public Const CODIGOPROD As String = "CODIGOPROD"
        Public Const PLANPROD As String = "PLANPROD"
        Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
        Public Const ZONA As String = "ZONA"

        ''' <summary>
        ''' The inverse of ColumnNames.ToPropertyName, with its own table built on the first call.
        ''' For example, ToColumnName("ZONA") returns "ZONA", while an unknown or differently cased
        ''' name returns Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String
            If ht Is Nothing Then
		
                ht = new Hashtable
				
                ht(NUMERO) = _EntradasAjustes_Encabezado.ColumnNames.NUMERO
                ht(MES) = _EntradasAjustes_Encabezado.ColumnNames.MES
                ht(ANULADO) = _EntradasAjustes_Encabezado.ColumnNames.ANULADO
                ht(FECHA) = _EntradasAjustes_Encabezado.ColumnNames.FECHA
                ht(ESPERA) = _EntradasAjustes_Encabezado.ColumnNames.ESPERA
                ht(OBSERVACIONES) = _EntradasAjustes_Encabezado.ColumnNames.OBSERVACIONES
                ht(BODEGA) = _EntradasAjustes_Encabezado.ColumnNames.BODEGA
                ht(CUENTADEBITO) = _EntradasAjustes_Encabezado.ColumnNames.CUENTADEBITO
                ht(CUENTACREDITO) = _EntradasAjustes_Encabezado.ColumnNames.CUENTACREDITO
                ht(VALOR) = _EntradasAjustes_Encabezado.ColumnNames.VALOR
                ht(FECHACREACION) = _EntradasAjustes_Encabezado.ColumnNames.FECHACREACION
                ht(CLAVEUSUARIO) = _EntradasAjustes_Encabezado.ColumnNames.CLAVEUSUARIO
                ht(TRASLADO_PYG) = _EntradasAjustes_Encabezado.ColumnNames.TRASLADO_PYG
                ht(CODIGOPROD) = _EntradasAjustes_Encabezado.ColumnNames.CODIGOPROD
                ht(PLANPROD) = _EntradasAjustes_Encabezado.ColumnNames.PLANPROD
                ht(NUM_DOC_ESPERA) = _EntradasAjustes_Encabezado.ColumnNames.NUM_DOC_ESPERA
                ht(ZONA) = _EntradasAjustes_Encabezado.ColumnNames.ZONA

            End If
            
            Return CType(ht(propertyName), String)
			
        End Function
        
        ''' <summary>
        ''' This table is separate from the one in ColumnNames, and it is filled lazily by
        ''' ToColumnName.
        ''' </summary>
        Shared Private ht As Hashtable = Nothing		 
    End Class
#End Region	
	
#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ text properties, each being the typed property name with an s_ prefix. No
    ''' lookup function is provided, so callers use the constants directly.
    ''' </summary>
    Public class StringPropertyNames
        
        Public Const NUMERO As String = "s_NUMERO"
        Public Const MES As String = "s_MES"
        Public Const ANULADO As String = "s_ANULADO"
        Public Const FECHA As String = "s_FECHA"
        Public Const ESPERA As String = "s_ESPERA"
        Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
        Public Const BODEGA As String = "s_BODEGA"
        Public Const CUENTADEBITO As String = "s_CUENTADEBITO"
        Public Const CUENTACREDITO As String = "s_CUENTACREDITO"
        Public Const VALOR As String = "s_VALOR"
        Public Const FECHACREACION As String = "s_FECHACREACION"
        Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
        Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
        Public Const CODIGOPROD As String = "s_CODIGOPROD"
        Public Const PLANPROD As String = "s_PLANPROD"
        Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
        Public Const ZONA As String = "s_ZONA"

    End Class
#End Region		
	
End Class
