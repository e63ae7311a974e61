' Maps the ordenesprod2_2000 table onto a dOOdads SqlClientEntity, giving each of its thirty
' columns a typed property, an s_ string property, name constants and a SqlParameter factory.
' Loads call stored procedures named by the SchemaStoredProcedure prefix plus a fixed name, and
' saves use the insert, update and delete commands built at the end, whose parameters bind to row
' columns by SourceColumn. Where and Aggregate each lazily build one clause object that registers
' parameter objects on the entity's Query, either cached once per column or, through TearOff,
' created afresh on every access. FlushData discards both clause objects so the next access starts
' empty.
Option Strict On

#Region "Namespaces"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

#End Region

''' <summary>
''' Declared MustInherit, so only a derived class can be instantiated. LoadByPrimaryKey and every
''' column property are Overridable, so that derived class can intercept reads and writes. The s_
''' setters assign through those overridable properties, so an override also sees string-form
''' writes.
''' </summary>
Public MustInherit Class _ordenesprod2_2000
    Inherits SqlClientEntity

	''' <summary>
	''' QuerySource and MappingName are both set to the table name. The five stored procedure names
	''' below embed the same name, so renaming the table means changing these two assignments and
	''' those five procedure names together.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "ordenesprod2_2000"
		Me.MappingName = "ordenesprod2_2000"
	End Sub

	''' <summary>
	''' Forwards straight to the base AddNew and sets no column values of its own. A derived class
	''' that needs starting values can override this and set columns after calling MyBase.AddNew.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' The cached clause objects are dropped before the base flush so the next Where or Aggregate
	''' read builds a new clause with empty per-column caches. A cached clause property never calls
	''' the tear-off again, so a surviving clause would keep handing back parameter objects from the
	''' previous query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub

	''' <summary>
	''' Passes Nothing as the parameter list because the LoadAll procedure is called without
	''' arguments, and returns the base's Boolean unchanged. The procedure name is the
	''' SchemaStoredProcedure prefix placed directly before proc_ordenesprod2_2000LoadAll, all
	''' inside one pair of brackets.
	''' </summary>
	Public Function LoadAll() As Boolean
		Dim parameters As ListDictionary = Nothing
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesprod2_2000LoadAll]", parameters, CommandType.StoredProcedure)
	End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean
		Dim parameters As ListDictionary = New ListDictionary
		' Parameters.Id builds a new SqlParameter on every read, so this key object belongs to
		' this call alone. It is not shared with any command built by GetInsertCommand,
		' GetUpdateCommand or GetDeleteCommand.
		parameters.Add(_ordenesprod2_2000.Parameters.Id, Id)
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_ordenesprod2_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
	End Function

#Region "Where Clause"
    ''' <summary>
    ''' Query builder held by one entity. Each column property returns the same WhereParameter on
    ''' every read until WhereClauseReset, while TearOff hands out a new registered parameter on
    ''' every read. The cache fields declared after the properties belong to this nested class, not
    ''' to the outer entity.
    ''' </summary>
    Public Class WhereClause

		''' <summary>
		''' The entity passed in is the one whose Query receives every parameter that this clause or
		''' its tear-off creates. The Where property passes the owning entity itself.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created on first use and then kept, so all cached column properties of this clause
		''' register through the same tear-off. The tear-off keeps no state beyond its link back to
		''' this clause.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' Only the first read registers a parameter: it asks TearOff, which adds a new numero
		''' parameter to the Query, and stores the result. Later reads return that stored object
		''' without touching the Query. So Where.Numero read twice yields one condition, whereas
		''' Where.TearOff.Numero read twice yields two.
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
		''' Uses the same caching as Numero, for the id column. LoadByPrimaryKey and the delete
		''' command also key on this column.
		''' </summary>
		Public ReadOnly Property Id() As WhereParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Referencia() As WhereParameter 
			Get
				If _Referencia_W Is Nothing Then
					_Referencia_W = TearOff.Referencia
				End If
				Return _Referencia_W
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

		''' <summary>
		''' Decimal columns such as valor are filtered through a parameter typed SqlDbType.Decimal
		''' with size 0. That parameter comes from Parameters.Valor by way of the tear-off.
		''' </summary>
		Public ReadOnly Property Valor() As WhereParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
			End Get
		End Property

		Public ReadOnly Property Cantidad() As WhereParameter 
			Get
				If _Cantidad_W Is Nothing Then
					_Cantidad_W = TearOff.Cantidad
				End If
				Return _Cantidad_W
			End Get
		End Property

		Public ReadOnly Property Descuento() As WhereParameter 
			Get
				If _Descuento_W Is Nothing Then
					_Descuento_W = TearOff.Descuento
				End If
				Return _Descuento_W
			End Get
		End Property

		Public ReadOnly Property Aumento() As WhereParameter 
			Get
				If _Aumento_W Is Nothing Then
					_Aumento_W = TearOff.Aumento
				End If
				Return _Aumento_W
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

		Public ReadOnly Property Tarifaiva() As WhereParameter 
			Get
				If _Tarifaiva_W Is Nothing Then
					_Tarifaiva_W = TearOff.Tarifaiva
				End If
				Return _Tarifaiva_W
			End Get
		End Property

		Public ReadOnly Property Ccostos() As WhereParameter 
			Get
				If _Ccostos_W Is Nothing Then
					_Ccostos_W = TearOff.Ccostos
				End If
				Return _Ccostos_W
			End Get
		End Property

		''' <summary>
		''' The property, the constant and the column name are all upper case here. The column name
		''' that reaches the Query is exactly UNIDADMEDIDA, unlike the lower-case names of most
		''' columns.
		''' </summary>
		Public ReadOnly Property UNIDADMEDIDA() As WhereParameter 
			Get
				If _UNIDADMEDIDA_W Is Nothing Then
					_UNIDADMEDIDA_W = TearOff.UNIDADMEDIDA
				End If
				Return _UNIDADMEDIDA_W
			End Get
		End Property

		Public ReadOnly Property DOLARES() As WhereParameter 
			Get
				If _DOLARES_W Is Nothing Then
					_DOLARES_W = TearOff.DOLARES
				End If
				Return _DOLARES_W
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

		Public ReadOnly Property Factor() As WhereParameter 
			Get
				If _Factor_W Is Nothing Then
					_Factor_W = TearOff.Factor
				End If
				Return _Factor_W
			End Get
		End Property

		Public ReadOnly Property Area() As WhereParameter 
			Get
				If _Area_W Is Nothing Then
					_Area_W = TearOff.Area
				End If
				Return _Area_W
			End Get
		End Property

		Public ReadOnly Property Figura() As WhereParameter 
			Get
				If _Figura_W Is Nothing Then
					_Figura_W = TearOff.Figura
				End If
				Return _Figura_W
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

		Public ReadOnly Property Altura() As WhereParameter 
			Get
				If _Altura_W Is Nothing Then
					_Altura_W = TearOff.Altura
				End If
				Return _Altura_W
			End Get
		End Property

		Public ReadOnly Property Peso() As WhereParameter 
			Get
				If _Peso_W Is Nothing Then
					_Peso_W = TearOff.Peso
				End If
				Return _Peso_W
			End Get
		End Property

		Public ReadOnly Property Pesointerior() As WhereParameter 
			Get
				If _Pesointerior_W Is Nothing Then
					_Pesointerior_W = TearOff.Pesointerior
				End If
				Return _Pesointerior_W
			End Get
		End Property

		Public ReadOnly Property Propietario() As WhereParameter 
			Get
				If _Propietario_W Is Nothing Then
					_Propietario_W = TearOff.Propietario
				End If
				Return _Propietario_W
			End Get
		End Property

		Public ReadOnly Property Subtotal() As WhereParameter 
			Get
				If _Subtotal_W Is Nothing Then
					_Subtotal_W = TearOff.Subtotal
				End If
				Return _Subtotal_W
			End Get
		End Property

		Public ReadOnly Property Dext() As WhereParameter 
			Get
				If _Dext_W Is Nothing Then
					_Dext_W = TearOff.Dext
				End If
				Return _Dext_W
			End Get
		End Property

		Public ReadOnly Property Dint() As WhereParameter 
			Get
				If _Dint_W Is Nothing Then
					_Dint_W = TearOff.Dint
				End If
				Return _Dint_W
			End Get
		End Property

		Public ReadOnly Property Orden() As WhereParameter 
			Get
				If _Orden_W Is Nothing Then
					_Orden_W = TearOff.Orden
				End If
				Return _Orden_W
			End Get
		End Property

		Public ReadOnly Property Pesounitario() As WhereParameter 
			Get
				If _Pesounitario_W Is Nothing Then
					_Pesounitario_W = TearOff.Pesounitario
				End If
				Return _Pesounitario_W
			End Get
		End Property

		Public ReadOnly Property Subtotalunitario() As WhereParameter 
			Get
				If _Subtotalunitario_W Is Nothing Then
					_Subtotalunitario_W = TearOff.Subtotalunitario
				End If
				Return _Subtotalunitario_W
			End Get
		End Property

		Public ReadOnly Property Padre() As WhereParameter 
			Get
				If _Padre_W Is Nothing Then
					_Padre_W = TearOff.Padre
				End If
				Return _Padre_W
			End Get
		End Property

		''' <summary>
		''' Last of the thirty cached column properties. Adding a column means adding a property
		''' here, its cache field below and a line in WhereClauseReset; without the reset line, that
		''' column's parameter would stay cached across a reset.
		''' </summary>
		Public ReadOnly Property Subtotalnuevo() As WhereParameter 
			Get
				If _Subtotalnuevo_W Is Nothing Then
					_Subtotalnuevo_W = TearOff.Subtotalnuevo
				End If
				Return _Subtotalnuevo_W
			End Get
		End Property

	''' <summary>
	''' One cache slot per column, Nothing until the matching property is first read. These are
	''' fields of WhereClause, so each entity's clause keeps its own set.
	''' </summary>
	Private _Numero_W As WhereParameter = Nothing
	Private _Id_W As WhereParameter = Nothing
	Private _Referencia_W As WhereParameter = Nothing
	Private _Descripcion_W As WhereParameter = Nothing
	Private _Valor_W As WhereParameter = Nothing
	Private _Cantidad_W As WhereParameter = Nothing
	Private _Descuento_W As WhereParameter = Nothing
	Private _Aumento_W As WhereParameter = Nothing
	Private _Anulado_W As WhereParameter = Nothing
	Private _Tarifaiva_W As WhereParameter = Nothing
	Private _Ccostos_W As WhereParameter = Nothing
	Private _UNIDADMEDIDA_W As WhereParameter = Nothing
	Private _DOLARES_W As WhereParameter = Nothing
	Private _ENSAMBLADO_W As WhereParameter = Nothing
	Private _Factor_W As WhereParameter = Nothing
	Private _Area_W As WhereParameter = Nothing
	Private _Figura_W As WhereParameter = Nothing
	Private _Base_W As WhereParameter = Nothing
	Private _Altura_W As WhereParameter = Nothing
	Private _Peso_W As WhereParameter = Nothing
	Private _Pesointerior_W As WhereParameter = Nothing
	Private _Propietario_W As WhereParameter = Nothing
	Private _Subtotal_W As WhereParameter = Nothing
	Private _Dext_W As WhereParameter = Nothing
	Private _Dint_W As WhereParameter = Nothing
	Private _Orden_W As WhereParameter = Nothing
	Private _Pesounitario_W As WhereParameter = Nothing
	Private _Subtotalunitario_W As WhereParameter = Nothing
	Private _Padre_W As WhereParameter = Nothing
	Private _Subtotalnuevo_W As WhereParameter = Nothing

	''' <summary>
	''' Clears both sides of the clause state together: the per-column caches here and the
	''' registered parameters on the entity's Query. Clearing the Query alone would leave cached
	''' objects that later reads return without calling AddWhereParemeter again.
	''' </summary>
	Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Id_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Cantidad_W = Nothing
		_Descuento_W = Nothing
		_Aumento_W = Nothing
		_Anulado_W = Nothing
		_Tarifaiva_W = Nothing
		_Ccostos_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_DOLARES_W = Nothing
		_ENSAMBLADO_W = Nothing
		_Factor_W = Nothing
		_Area_W = Nothing
		_Figura_W = Nothing
		_Base_W = Nothing
		_Altura_W = Nothing
		_Peso_W = Nothing
		_Pesointerior_W = Nothing
		_Propietario_W = Nothing
		_Subtotal_W = Nothing
		_Dext_W = Nothing
		_Dint_W = Nothing
		_Orden_W = Nothing
		_Pesounitario_W = Nothing
		_Subtotalunitario_W = Nothing
		_Padre_W = Nothing
		_Subtotalnuevo_W = Nothing
		' Runs after the caches are emptied, so the next read of any column property goes back
		' through TearOff and registers a fresh parameter on the Query.
		Me._entity.Query.FlushWhereParameters()

	End Sub

	''' <summary>
	''' Owning entity, set by the constructor. TearOffWhereParameter reads it as _clause._entity,
	''' which compiles because the tear-off class is nested inside WhereClause and nested types may
	''' use the private members of their containing type.
	''' </summary>
	Private _entity As BusinessEntity
	''' <summary>
	''' Lazily created tear-off, reused for every cached property of this clause. WhereClauseReset
	''' does not clear it, since it holds nothing but its link back to the clause.
	''' </summary>
	Private _tearOff As TearOffWhereParameter

#Region "WhereParameter TearOff's"
    ''' <summary>
    ''' Uncached parameter factory: every property read creates a new WhereParameter that pairs a
    ''' ColumnNames constant with a new SqlParameter from Parameters. It registers that parameter on
    ''' the entity's Query and returns it. This is the way to put two conditions on one column,
    ''' since each read adds another parameter.
    ''' </summary>
    Public Class TearOffWhereParameter

        Public Sub New(ByVal clause As WhereClause)
            Me._clause = clause
        End Sub
	
		Public ReadOnly Property Numero() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
				' Registration happens inside the getter, so simply reading the property adds a
				' parameter to the Query, even if the caller never sets it.
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Id() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Referencia() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, Parameters.Referencia)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' Descripcion is one of the two VarChar columns. Its tear-off carries a VarChar(40)
		''' parameter, while Figura's carries VarChar(3).
		''' </summary>
		Public ReadOnly Property Descripcion() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Descripcion, Parameters.Descripcion)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Valor() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Cantidad() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Cantidad, Parameters.Cantidad)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Descuento() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Descuento, Parameters.Descuento)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Aumento() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Aumento, Parameters.Aumento)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Anulado() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, Parameters.Anulado)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Tarifaiva() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Ccostos() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Ccostos, Parameters.Ccostos)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DOLARES() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.DOLARES, Parameters.DOLARES)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Factor() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Factor, Parameters.Factor)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Area() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Area, Parameters.Area)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Figura() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Figura, Parameters.Figura)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Base() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Base, Parameters.Base)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Altura() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Altura, Parameters.Altura)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Peso() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Peso, Parameters.Peso)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Pesointerior() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Pesointerior, Parameters.Pesointerior)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Propietario() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Propietario, Parameters.Propietario)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Subtotal() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Subtotal, Parameters.Subtotal)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Dext() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Dext, Parameters.Dext)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Dint() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Dint, Parameters.Dint)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Orden() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Orden, Parameters.Orden)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Pesounitario() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Pesounitario, Parameters.Pesounitario)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Subtotalunitario() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Subtotalunitario, Parameters.Subtotalunitario)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Padre() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Padre, Parameters.Padre)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' Last tear-off; all thirty follow the same three steps. The ColumnNames constant and the
		''' Parameters factory in each one must name the same column, or the condition would pair
		''' one column with another column's type and size.
		''' </summary>
		Public ReadOnly Property Subtotalnuevo() As WhereParameter
			Get
				Dim where As WhereParameter = New WhereParameter(ColumnNames.Subtotalnuevo, Parameters.Subtotalnuevo)
				Me._clause._entity.Query.AddWhereParemeter(where)
				Return where
			End Get
		End Property


        ''' <summary>
        ''' Back link to the owning clause, set once by the constructor. It is the only route from a
        ''' tear-off to the entity's Query.
        ''' </summary>
        Private _clause As WhereClause
    End Class
#End Region	

    End Class	

	''' <summary>
	''' Creates the WhereClause on first read and returns the same instance afterwards, so caches
	''' built through one Where chain are seen by later ones. FlushData is what sets it back to
	''' Nothing.
	''' </summary>
	Public ReadOnly Property Where() As WhereClause
		Get
			' The field is Nothing both before the first read and after FlushData; in either case
			' a new clause is built around this entity.
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If
	
			Return _whereClause
		End Get
	End Property
	
	''' <summary>
	''' Backing field for Where, shared by all reads until FlushData clears it.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
	''' <summary>
	''' Mirror of WhereClause for aggregates. Column properties cache one AggregateParameter each,
	''' registered through AddAggregateParameter. AggregateClauseReset clears those caches and calls
	''' FlushAggregateParameters on the Query.
	''' </summary>
	Public Class AggregateClause

		''' <summary>
		''' Takes the entity whose Query collects the aggregate parameters. The Aggregate property
		''' passes the owning entity.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Built once per clause and reused, like the where tear-off. AggregateClauseReset leaves
		''' it in place.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property
		
		''' <summary>
		''' The first read creates and registers an AggregateParameter for numero through TearOff.
		''' Later reads return the same object, so one column yields one aggregate unless TearOff is
		''' used directly.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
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

		Public ReadOnly Property Aumento() As AggregateParameter
			Get
				If _Aumento_W Is Nothing Then
					_Aumento_W = TearOff.Aumento
				End If
				Return _Aumento_W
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

		Public ReadOnly Property Tarifaiva() As AggregateParameter
			Get
				If _Tarifaiva_W Is Nothing Then
					_Tarifaiva_W = TearOff.Tarifaiva
				End If
				Return _Tarifaiva_W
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

		Public ReadOnly Property DOLARES() As AggregateParameter
			Get
				If _DOLARES_W Is Nothing Then
					_DOLARES_W = TearOff.DOLARES
				End If
				Return _DOLARES_W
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

		Public ReadOnly Property Factor() As AggregateParameter
			Get
				If _Factor_W Is Nothing Then
					_Factor_W = TearOff.Factor
				End If
				Return _Factor_W
			End Get
		End Property

		Public ReadOnly Property Area() As AggregateParameter
			Get
				If _Area_W Is Nothing Then
					_Area_W = TearOff.Area
				End If
				Return _Area_W
			End Get
		End Property

		Public ReadOnly Property Figura() As AggregateParameter
			Get
				If _Figura_W Is Nothing Then
					_Figura_W = TearOff.Figura
				End If
				Return _Figura_W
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

		Public ReadOnly Property Altura() As AggregateParameter
			Get
				If _Altura_W Is Nothing Then
					_Altura_W = TearOff.Altura
				End If
				Return _Altura_W
			End Get
		End Property

		Public ReadOnly Property Peso() As AggregateParameter
			Get
				If _Peso_W Is Nothing Then
					_Peso_W = TearOff.Peso
				End If
				Return _Peso_W
			End Get
		End Property

		Public ReadOnly Property Pesointerior() As AggregateParameter
			Get
				If _Pesointerior_W Is Nothing Then
					_Pesointerior_W = TearOff.Pesointerior
				End If
				Return _Pesointerior_W
			End Get
		End Property

		Public ReadOnly Property Propietario() As AggregateParameter
			Get
				If _Propietario_W Is Nothing Then
					_Propietario_W = TearOff.Propietario
				End If
				Return _Propietario_W
			End Get
		End Property

		Public ReadOnly Property Subtotal() As AggregateParameter
			Get
				If _Subtotal_W Is Nothing Then
					_Subtotal_W = TearOff.Subtotal
				End If
				Return _Subtotal_W
			End Get
		End Property

		Public ReadOnly Property Dext() As AggregateParameter
			Get
				If _Dext_W Is Nothing Then
					_Dext_W = TearOff.Dext
				End If
				Return _Dext_W
			End Get
		End Property

		Public ReadOnly Property Dint() As AggregateParameter
			Get
				If _Dint_W Is Nothing Then
					_Dint_W = TearOff.Dint
				End If
				Return _Dint_W
			End Get
		End Property

		Public ReadOnly Property Orden() As AggregateParameter
			Get
				If _Orden_W Is Nothing Then
					_Orden_W = TearOff.Orden
				End If
				Return _Orden_W
			End Get
		End Property

		Public ReadOnly Property Pesounitario() As AggregateParameter
			Get
				If _Pesounitario_W Is Nothing Then
					_Pesounitario_W = TearOff.Pesounitario
				End If
				Return _Pesounitario_W
			End Get
		End Property

		Public ReadOnly Property Subtotalunitario() As AggregateParameter
			Get
				If _Subtotalunitario_W Is Nothing Then
					_Subtotalunitario_W = TearOff.Subtotalunitario
				End If
				Return _Subtotalunitario_W
			End Get
		End Property

		Public ReadOnly Property Padre() As AggregateParameter
			Get
				If _Padre_W Is Nothing Then
					_Padre_W = TearOff.Padre
				End If
				Return _Padre_W
			End Get
		End Property

		''' <summary>
		''' Last cached aggregate property. A new column needs a property, a field and a reset line
		''' here, just as in WhereClause.
		''' </summary>
		Public ReadOnly Property Subtotalnuevo() As AggregateParameter
			Get
				If _Subtotalnuevo_W Is Nothing Then
					_Subtotalnuevo_W = TearOff.Subtotalnuevo
				End If
				Return _Subtotalnuevo_W
			End Get
		End Property

	''' <summary>
	''' Aggregate caches. They are separate from the WhereClause fields of the same names because
	''' each class declares its own, so resetting one clause leaves the other's caches untouched.
	''' </summary>
	Private _Numero_W As AggregateParameter = Nothing
	Private _Id_W As AggregateParameter = Nothing
	Private _Referencia_W As AggregateParameter = Nothing
	Private _Descripcion_W As AggregateParameter = Nothing
	Private _Valor_W As AggregateParameter = Nothing
	Private _Cantidad_W As AggregateParameter = Nothing
	Private _Descuento_W As AggregateParameter = Nothing
	Private _Aumento_W As AggregateParameter = Nothing
	Private _Anulado_W As AggregateParameter = Nothing
	Private _Tarifaiva_W As AggregateParameter = Nothing
	Private _Ccostos_W As AggregateParameter = Nothing
	Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
	Private _DOLARES_W As AggregateParameter = Nothing
	Private _ENSAMBLADO_W As AggregateParameter = Nothing
	Private _Factor_W As AggregateParameter = Nothing
	Private _Area_W As AggregateParameter = Nothing
	Private _Figura_W As AggregateParameter = Nothing
	Private _Base_W As AggregateParameter = Nothing
	Private _Altura_W As AggregateParameter = Nothing
	Private _Peso_W As AggregateParameter = Nothing
	Private _Pesointerior_W As AggregateParameter = Nothing
	Private _Propietario_W As AggregateParameter = Nothing
	Private _Subtotal_W As AggregateParameter = Nothing
	Private _Dext_W As AggregateParameter = Nothing
	Private _Dint_W As AggregateParameter = Nothing
	Private _Orden_W As AggregateParameter = Nothing
	Private _Pesounitario_W As AggregateParameter = Nothing
	Private _Subtotalunitario_W As AggregateParameter = Nothing
	Private _Padre_W As AggregateParameter = Nothing
	Private _Subtotalnuevo_W As AggregateParameter = Nothing

	''' <summary>
	''' Empties every aggregate cache and then the Query's aggregate parameters, the same pairing as
	''' WhereClauseReset. Neither reset touches the other clause's parameters.
	''' </summary>
	Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Id_W = Nothing
		_Referencia_W = Nothing
		_Descripcion_W = Nothing
		_Valor_W = Nothing
		_Cantidad_W = Nothing
		_Descuento_W = Nothing
		_Aumento_W = Nothing
		_Anulado_W = Nothing
		_Tarifaiva_W = Nothing
		_Ccostos_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_DOLARES_W = Nothing
		_ENSAMBLADO_W = Nothing
		_Factor_W = Nothing
		_Area_W = Nothing
		_Figura_W = Nothing
		_Base_W = Nothing
		_Altura_W = Nothing
		_Peso_W = Nothing
		_Pesointerior_W = Nothing
		_Propietario_W = Nothing
		_Subtotal_W = Nothing
		_Dext_W = Nothing
		_Dint_W = Nothing
		_Orden_W = Nothing
		_Pesounitario_W = Nothing
		_Subtotalunitario_W = Nothing
		_Padre_W = Nothing
		_Subtotalnuevo_W = Nothing
		' Called last, so the next column read goes through TearOff and calls
		' AddAggregateParameter again.
		Me._entity.Query.FlushAggregateParameters()

	End Sub

	''' <summary>
	''' Owning entity, read by TearOffAggregateParameter through its _clause link.
	''' </summary>
	Private _entity As BusinessEntity
	Private _tearOff As TearOffAggregateParameter

#Region "AggregateParameter TearOff's"
    ''' <summary>
    ''' Uncached aggregate factory: each read builds a new AggregateParameter from a ColumnNames
    ''' constant and a Parameters SqlParameter, then adds it to the Query. Reading the same property
    ''' twice therefore adds two aggregates on that column.
    ''' </summary>
    Public Class TearOffAggregateParameter

        Public Sub New(ByVal clause As AggregateClause)
            Me._clause = clause
        End Sub
	
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
				' As with the where tear-off, reading this property is enough to add the aggregate
				' to the Query.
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

		Public ReadOnly Property Aumento() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Aumento, Parameters.Aumento)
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

		Public ReadOnly Property Tarifaiva() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tarifaiva, Parameters.Tarifaiva)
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

		Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DOLARES() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOLARES, Parameters.DOLARES)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ENSAMBLADO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Factor() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Factor, Parameters.Factor)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Area() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Area, Parameters.Area)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Figura() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Figura, Parameters.Figura)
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

		Public ReadOnly Property Altura() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Altura, Parameters.Altura)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Peso() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Peso, Parameters.Peso)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Pesointerior() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Pesointerior, Parameters.Pesointerior)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Propietario() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Propietario, Parameters.Propietario)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Subtotal() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Subtotal, Parameters.Subtotal)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Dext() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Dext, Parameters.Dext)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Dint() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Dint, Parameters.Dint)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Orden() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Orden, Parameters.Orden)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Pesounitario() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Pesounitario, Parameters.Pesounitario)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Subtotalunitario() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Subtotalunitario, Parameters.Subtotalunitario)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Padre() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Padre, Parameters.Padre)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' Last aggregate tear-off. Like the others, it returns the object after it is already
		''' registered, so any settings the caller applies act on the registered instance.
		''' </summary>
		Public ReadOnly Property Subtotalnuevo() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Subtotalnuevo, Parameters.Subtotalnuevo)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


        ''' <summary>
        ''' Link back to the clause, set once in the constructor; the tear-off reaches the entity
        ''' only through it.
        ''' </summary>
        Private _clause As AggregateClause
    End Class
#End Region	

End Class	

	''' <summary>
	''' Built on first read and kept until FlushData sets the field back to Nothing, so repeated
	''' Aggregate reads share one clause and its caches.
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
	
	#Region "Parameters"
	''' <summary>
	''' Protected SqlParameter factories, one per column, used by the clause tear-offs,
	''' LoadByPrimaryKey and the command builders. Each read returns a new instance, because a
	''' SqlParameter can belong to only one parameter collection. A shared instance therefore could
	''' not be added to both an insert and a delete command.
	''' </summary>
	Protected Class Parameters 
		
		''' <summary>
		''' Char with size 12. The Char and VarChar factories carry a length, while the Int and
		''' Decimal ones pass size 0.
		''' </summary>
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				' Size 0 on an Int parameter gives no length; SqlClient takes the size of
				' fixed-length types from the type itself.
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				' Referencia, Ccostos and Propietario share the same Char(20) shape.
				Return New SqlParameter("@Referencia", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Descripcion As SqlParameter
			Get
				' VarChar(40) for Descripcion; Figura is the only other VarChar factory.
				Return New SqlParameter("@Descripcion", SqlDbType.VarChar, 40)
			End Get
		End Property
		
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				' Decimal factories like this one set only name, type and size, so precision and
				' scale stay at SqlParameter's defaults.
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
		
		Public Shared ReadOnly Property Aumento As SqlParameter
			Get
				Return New SqlParameter("@Aumento", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' Anulado is sent as Int, matching its Integer property and the GetInteger and
				' SetInteger calls used for it.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Tarifaiva As SqlParameter
			Get
				Return New SqlParameter("@Tarifaiva", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ccostos As SqlParameter
			Get
				Return New SqlParameter("@Ccostos", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
			Get
				' UNIDADMEDIDA uses Char(15), a length found only on this column.
				Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.Char, 15)
			End Get
		End Property
		
		Public Shared ReadOnly Property DOLARES As SqlParameter
			Get
				Return New SqlParameter("@DOLARES", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
			Get
				Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Factor As SqlParameter
			Get
				Return New SqlParameter("@Factor", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Area As SqlParameter
			Get
				Return New SqlParameter("@Area", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Figura As SqlParameter
			Get
				' VarChar with size 3, the shortest length among the character parameters here.
				Return New SqlParameter("@Figura", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property Base As SqlParameter
			Get
				Return New SqlParameter("@Base", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Altura As SqlParameter
			Get
				Return New SqlParameter("@Altura", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Peso As SqlParameter
			Get
				Return New SqlParameter("@Peso", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Pesointerior As SqlParameter
			Get
				Return New SqlParameter("@Pesointerior", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Propietario As SqlParameter
			Get
				Return New SqlParameter("@Propietario", SqlDbType.Char, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property Subtotal As SqlParameter
			Get
				Return New SqlParameter("@Subtotal", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Dext As SqlParameter
			Get
				Return New SqlParameter("@Dext", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Dint As SqlParameter
			Get
				Return New SqlParameter("@Dint", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Orden As SqlParameter
			Get
				Return New SqlParameter("@Orden", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Pesounitario As SqlParameter
			Get
				Return New SqlParameter("@Pesounitario", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Subtotalunitario As SqlParameter
			Get
				Return New SqlParameter("@Subtotalunitario", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Padre As SqlParameter
			Get
				Return New SqlParameter("@Padre", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property Subtotalnuevo As SqlParameter
			Get
				' Last factory. Each parameter name is @ followed by the property name, and stored
				' procedure parameters are matched by name, so the procedures' parameter names
				' must match these strings.
				Return New SqlParameter("@Subtotalnuevo", SqlDbType.Decimal, 0)
			End Get
		End Property
		
	End Class
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Column-name constants, used as keys for the base getters and setters, as SourceColumn values
	''' and inside the clause parameters. Their casing is mixed: most are lower case, UNIDADMEDIDA,
	''' DOLARES and ENSAMBLADO are upper case, and Figura is capitalised. ToPropertyName's lookup
	''' depends on that exact casing.
	''' </summary>
	Public Class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Id As String = "id"
		Public Const Referencia As String = "referencia"
		Public Const Descripcion As String = "descripcion"
		Public Const Valor As String = "valor"
		Public Const Cantidad As String = "cantidad"
		Public Const Descuento As String = "descuento"
		Public Const Aumento As String = "aumento"
		Public Const Anulado As String = "anulado"
		Public Const Tarifaiva As String = "tarifaiva"
		Public Const Ccostos As String = "ccostos"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const DOLARES As String = "DOLARES"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"
		Public Const Factor As String = "factor"
		Public Const Area As String = "area"
		Public Const Figura As String = "Figura"
		Public Const Base As String = "base"
		Public Const Altura As String = "altura"
		Public Const Peso As String = "peso"
		Public Const Pesointerior As String = "pesointerior"
		Public Const Propietario As String = "propietario"
		Public Const Subtotal As String = "subtotal"
		Public Const Dext As String = "dext"
		Public Const Dint As String = "dint"
		Public Const Orden As String = "orden"
		Public Const Pesounitario As String = "pesounitario"
		Public Const Subtotalunitario As String = "subtotalunitario"
		Public Const Padre As String = "padre"
		Public Const Subtotalnuevo As String = "subtotalnuevo"

		''' <summary>
		''' Turns a column name into the matching property name, for example numero to Numero and
		''' base to Base. An unknown name yields Nothing, since a missing Hashtable key reads as
		''' Nothing and CType passes it through.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled once, on the first call, and kept in a Shared field, so later
			' calls are just a lookup.
			If ht Is Nothing Then
			
				ht = New Hashtable
				
				' Keys are the column constants and values are the property names. Default
				' Hashtable comparison is case-sensitive, so ToPropertyName("Numero") returns
				' Nothing, while ToPropertyName("numero") returns Numero.
				ht(Numero) = "Numero"
				ht(Id) = "Id"
				ht(Referencia) = "Referencia"
				ht(Descripcion) = "Descripcion"
				ht(Valor) = "Valor"
				ht(Cantidad) = "Cantidad"
				ht(Descuento) = "Descuento"
				ht(Aumento) = "Aumento"
				ht(Anulado) = "Anulado"
				ht(Tarifaiva) = "Tarifaiva"
				ht(Ccostos) = "Ccostos"
				ht(UNIDADMEDIDA) = "UNIDADMEDIDA"
				ht(DOLARES) = "DOLARES"
				ht(ENSAMBLADO) = "ENSAMBLADO"
				ht(Factor) = "Factor"
				ht(Area) = "Area"
				ht(Figura) = "Figura"
				ht(Base) = "Base"
				ht(Altura) = "Altura"
				ht(Peso) = "Peso"
				ht(Pesointerior) = "Pesointerior"
				ht(Propietario) = "Propietario"
				ht(Subtotal) = "Subtotal"
				ht(Dext) = "Dext"
				ht(Dint) = "Dint"
				ht(Orden) = "Orden"
				ht(Pesounitario) = "Pesounitario"
				ht(Subtotalunitario) = "Subtotalunitario"
				ht(Padre) = "Padre"
				ht(Subtotalnuevo) = "Subtotalnuevo"

			End If
			
			' Passing Nothing as the column name makes the Hashtable indexer throw
			' ArgumentNullException rather than return Nothing.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared table owned by ColumnNames, separate from the field of the same name in
		''' PropertyNames.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property-name constants equal to the property identifiers; ToColumnName maps them back to
	''' ColumnNames values.
	''' </summary>
	Public Class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Id As String = "Id"
		Public Const Referencia As String = "Referencia"
		Public Const Descripcion As String = "Descripcion"
		Public Const Valor As String = "Valor"
		Public Const Cantidad As String = "Cantidad"
		Public Const Descuento As String = "Descuento"
		Public Const Aumento As String = "Aumento"
		Public Const Anulado As String = "Anulado"
		Public Const Tarifaiva As String = "Tarifaiva"
		Public Const Ccostos As String = "Ccostos"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const DOLARES As String = "DOLARES"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"
		Public Const Factor As String = "Factor"
		Public Const Area As String = "Area"
		Public Const Figura As String = "Figura"
		Public Const Base As String = "Base"
		Public Const Altura As String = "Altura"
		Public Const Peso As String = "Peso"
		Public Const Pesointerior As String = "Pesointerior"
		Public Const Propietario As String = "Propietario"
		Public Const Subtotal As String = "Subtotal"
		Public Const Dext As String = "Dext"
		Public Const Dint As String = "Dint"
		Public Const Orden As String = "Orden"
		Public Const Pesounitario As String = "Pesounitario"
		Public Const Subtotalunitario As String = "Subtotalunitario"
		Public Const Padre As String = "Padre"
		Public Const Subtotalnuevo As String = "Subtotalnuevo"

		''' <summary>
		''' Inverse of ToPropertyName. ToColumnName("Figura") returns Figura, ToColumnName("Base")
		''' returns base and ToColumnName("UNIDADMEDIDA") returns UNIDADMEDIDA. An unknown or
		''' differently cased name returns Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = New Hashtable
				
				' Each value is taken from ColumnNames rather than written as a literal, so
				' changing a column constant keeps this map in step.
				ht(Numero) = ColumnNames.Numero
				ht(Id) = ColumnNames.Id
				ht(Referencia) = ColumnNames.Referencia
				ht(Descripcion) = ColumnNames.Descripcion
				ht(Valor) = ColumnNames.Valor
				ht(Cantidad) = ColumnNames.Cantidad
				ht(Descuento) = ColumnNames.Descuento
				ht(Aumento) = ColumnNames.Aumento
				ht(Anulado) = ColumnNames.Anulado
				ht(Tarifaiva) = ColumnNames.Tarifaiva
				ht(Ccostos) = ColumnNames.Ccostos
				ht(UNIDADMEDIDA) = ColumnNames.UNIDADMEDIDA
				ht(DOLARES) = ColumnNames.DOLARES
				ht(ENSAMBLADO) = ColumnNames.ENSAMBLADO
				ht(Factor) = ColumnNames.Factor
				ht(Area) = ColumnNames.Area
				ht(Figura) = ColumnNames.Figura
				ht(Base) = ColumnNames.Base
				ht(Altura) = ColumnNames.Altura
				ht(Peso) = ColumnNames.Peso
				ht(Pesointerior) = ColumnNames.Pesointerior
				ht(Propietario) = ColumnNames.Propietario
				ht(Subtotal) = ColumnNames.Subtotal
				ht(Dext) = ColumnNames.Dext
				ht(Dint) = ColumnNames.Dint
				ht(Orden) = ColumnNames.Orden
				ht(Pesounitario) = ColumnNames.Pesounitario
				ht(Subtotalunitario) = ColumnNames.Subtotalunitario
				ht(Padre) = ColumnNames.Padre
				ht(Subtotalnuevo) = ColumnNames.Subtotalnuevo

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Separate Shared table for this direction, built on the first ToColumnName call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, each being the property name with an s_ prefix.
	''' </summary>
	Public Class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Id As String = "s_Id"
		Public Const Referencia As String = "s_Referencia"
		Public Const Descripcion As String = "s_Descripcion"
		Public Const Valor As String = "s_Valor"
		Public Const Cantidad As String = "s_Cantidad"
		Public Const Descuento As String = "s_Descuento"
		Public Const Aumento As String = "s_Aumento"
		Public Const Anulado As String = "s_Anulado"
		Public Const Tarifaiva As String = "s_Tarifaiva"
		Public Const Ccostos As String = "s_Ccostos"
		Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
		Public Const DOLARES As String = "s_DOLARES"
		Public Const ENSAMBLADO As String = "s_ENSAMBLADO"
		Public Const Factor As String = "s_Factor"
		Public Const Area As String = "s_Area"
		Public Const Figura As String = "s_Figura"
		Public Const Base As String = "s_Base"
		Public Const Altura As String = "s_Altura"
		Public Const Peso As String = "s_Peso"
		Public Const Pesointerior As String = "s_Pesointerior"
		Public Const Propietario As String = "s_Propietario"
		Public Const Subtotal As String = "s_Subtotal"
		Public Const Dext As String = "s_Dext"
		Public Const Dint As String = "s_Dint"
		Public Const Orden As String = "s_Orden"
		Public Const Pesounitario As String = "s_Pesounitario"
		Public Const Subtotalunitario As String = "s_Subtotalunitario"
		Public Const Padre As String = "s_Padre"
		Public Const Subtotalnuevo As String = "s_Subtotalnuevo"

	End Class
	#End Region	

	#Region "Properties"

	''' <summary>
	''' String columns (Numero, Referencia, Descripcion, Ccostos, UNIDADMEDIDA, Figura and
	''' Propietario) read and write the current row through GetString and SetString. Each is keyed
	''' by its ColumnNames constant, which is the only column-name literal these accessors depend
	''' on.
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
	''' Integer columns (Id, Anulado, ENSAMBLADO, Orden and Padre) use GetInteger and SetInteger;
	''' their parameter factories are all SqlDbType.Int.
	''' </summary>
	Public Overridable Property Id As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Id)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Id, Value)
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
	''' The remaining eighteen columns, starting here, go through GetDecimal and SetDecimal and pair
	''' with SqlDbType.Decimal factories.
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

	Public Overridable Property Aumento As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Aumento)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Aumento, Value)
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

	Public Overridable Property Tarifaiva As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Tarifaiva)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Tarifaiva, Value)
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

	Public Overridable Property DOLARES As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.DOLARES)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.DOLARES, Value)
		End Set
	End Property

	Public Overridable Property ENSAMBLADO As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
		End Set
	End Property

	Public Overridable Property Factor As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Factor)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Factor, Value)
		End Set
	End Property

	Public Overridable Property Area As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Area)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Area, Value)
		End Set
	End Property

	Public Overridable Property Figura As String
		Get
			Return MyBase.GetString(ColumnNames.Figura)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Figura, Value)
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

	Public Overridable Property Altura As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Altura)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Altura, Value)
		End Set
	End Property

	Public Overridable Property Peso As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Peso)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Peso, Value)
		End Set
	End Property

	Public Overridable Property Pesointerior As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Pesointerior)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Pesointerior, Value)
		End Set
	End Property

	Public Overridable Property Propietario As String
		Get
			Return MyBase.GetString(ColumnNames.Propietario)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Propietario, Value)
		End Set
	End Property

	Public Overridable Property Subtotal As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Subtotal)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Subtotal, Value)
		End Set
	End Property

	Public Overridable Property Dext As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Dext)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Dext, Value)
		End Set
	End Property

	Public Overridable Property Dint As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Dint)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Dint, Value)
		End Set
	End Property

	Public Overridable Property Orden As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Orden)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Orden, Value)
		End Set
	End Property

	Public Overridable Property Pesounitario As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Pesounitario)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Pesounitario, Value)
		End Set
	End Property

	Public Overridable Property Subtotalunitario As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Subtotalunitario)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Subtotalunitario, Value)
		End Set
	End Property

	Public Overridable Property Padre As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Padre)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Padre, Value)
		End Set
	End Property

	''' <summary>
	''' Last typed property. Like the rest it is Overridable, which matters because the matching s_
	''' setter writes through it.
	''' </summary>
	Public Overridable Property Subtotalnuevo As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Subtotalnuevo)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Subtotalnuevo, Value)
		End Set
	End Property

	#End Region
	
	''' <summary>
	''' String view of the column: a null column reads as String.Empty, and any other value goes
	''' through the base's string conversion. Setting String.Empty stores a null, so an empty string
	''' and a null both read back as the same empty result.
	''' </summary>
	Public Overridable Property s_Numero() As String
		Get
			If IsColumnNull(ColumnNames.Numero) Then
				Return String.Empty
			Else
				Return GetStringAsString(ColumnNames.Numero)
			End If
		End Get
		Set(ByVal Value As String)
			' VB's = on strings treats Nothing as equal to String.Empty, so assigning Nothing here
			' also nulls the column.
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Numero)
			Else
				' The converted value is assigned through the Overridable Numero property rather
				' than stored directly, so a derived override of Numero also sees writes made
				' through s_Numero.
				Me.Numero = SetStringAsString(ColumnNames.Numero, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Integer column: GetIntegerAsString supplies the text form. The setter converts the text with
	''' SetIntegerAsString and then assigns the result to Id, so text that fails to convert is
	''' handled by that base method.
	''' </summary>
	Public Overridable Property s_Id() As String
		Get
			If IsColumnNull(ColumnNames.Id) Then
				Return String.Empty
			Else
				Return GetIntegerAsString(ColumnNames.Id)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Id)
			Else
				Me.Id = SetIntegerAsString(ColumnNames.Id, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Referencia() As String
		Get
			If IsColumnNull(ColumnNames.Referencia) Then
				Return String.Empty
			Else
				Return GetStringAsString(ColumnNames.Referencia)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Referencia)
			Else
				Me.Referencia = SetStringAsString(ColumnNames.Referencia, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Descripcion() As String
		Get
			If IsColumnNull(ColumnNames.Descripcion) Then
				Return String.Empty
			Else
				Return GetStringAsString(ColumnNames.Descripcion)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Descripcion)
			Else
				Me.Descripcion = SetStringAsString(ColumnNames.Descripcion, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Decimal column: reads are formatted with GetDecimalAsString, and writes are converted with
	''' SetDecimalAsString and then go through the Valor property. For example, s_Valor = "" nulls
	''' valor, and a later read returns String.Empty.
	''' </summary>
	Public Overridable Property s_Valor() As String
		Get
			If IsColumnNull(ColumnNames.Valor) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Valor)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Valor)
			Else
				Me.Valor = SetDecimalAsString(ColumnNames.Valor, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Cantidad() As String
		Get
			If IsColumnNull(ColumnNames.Cantidad) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Cantidad)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Cantidad)
			Else
				Me.Cantidad = SetDecimalAsString(ColumnNames.Cantidad, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Descuento() As String
		Get
			If IsColumnNull(ColumnNames.Descuento) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Descuento)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Descuento)
			Else
				Me.Descuento = SetDecimalAsString(ColumnNames.Descuento, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Aumento() As String
		Get
			If IsColumnNull(ColumnNames.Aumento) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Aumento)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Aumento)
			Else
				Me.Aumento = SetDecimalAsString(ColumnNames.Aumento, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Anulado follows the integer pattern. Setting s_Anulado = "" stores a null rather than 0, and
	''' reading it back yields String.Empty, not "0".
	''' </summary>
	Public Overridable Property s_Anulado() As String
		Get
			If IsColumnNull(ColumnNames.Anulado) Then
				Return String.Empty
			Else
				Return GetIntegerAsString(ColumnNames.Anulado)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Anulado)
			Else
				Me.Anulado = SetIntegerAsString(ColumnNames.Anulado, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Tarifaiva() As String
		Get
			If IsColumnNull(ColumnNames.Tarifaiva) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Tarifaiva)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Tarifaiva)
			Else
				Me.Tarifaiva = SetDecimalAsString(ColumnNames.Tarifaiva, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Ccostos() As String
		Get
			If IsColumnNull(ColumnNames.Ccostos) Then
				Return String.Empty
			Else
				Return GetStringAsString(ColumnNames.Ccostos)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Ccostos)
			Else
				Me.Ccostos = SetStringAsString(ColumnNames.Ccostos, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_UNIDADMEDIDA() As String
		Get
			If IsColumnNull(ColumnNames.UNIDADMEDIDA) Then
				Return String.Empty
			Else
				Return GetStringAsString(ColumnNames.UNIDADMEDIDA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.UNIDADMEDIDA)
			Else
				Me.UNIDADMEDIDA = SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_DOLARES() As String
		Get
			If IsColumnNull(ColumnNames.DOLARES) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.DOLARES)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.DOLARES)
			Else
				Me.DOLARES = SetDecimalAsString(ColumnNames.DOLARES, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_ENSAMBLADO() As String
		Get
			If IsColumnNull(ColumnNames.ENSAMBLADO) Then
				Return String.Empty
			Else
				Return GetIntegerAsString(ColumnNames.ENSAMBLADO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.ENSAMBLADO)
			Else
				Me.ENSAMBLADO = SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Factor() As String
		Get
			If IsColumnNull(ColumnNames.Factor) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Factor)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Factor)
			Else
				Me.Factor = SetDecimalAsString(ColumnNames.Factor, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Area() As String
		Get
			If IsColumnNull(ColumnNames.Area) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Area)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Area)
			Else
				Me.Area = SetDecimalAsString(ColumnNames.Area, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Figura follows the string pattern: text is passed through SetStringAsString before it is
	''' assigned to Figura.
	''' </summary>
	Public Overridable Property s_Figura() As String
		Get
			If IsColumnNull(ColumnNames.Figura) Then
				Return String.Empty
			Else
				Return GetStringAsString(ColumnNames.Figura)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Figura)
			Else
				Me.Figura = SetStringAsString(ColumnNames.Figura, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Base() As String
		Get
			If IsColumnNull(ColumnNames.Base) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Base)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Base)
			Else
				Me.Base = SetDecimalAsString(ColumnNames.Base, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Altura() As String
		Get
			If IsColumnNull(ColumnNames.Altura) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Altura)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Altura)
			Else
				Me.Altura = SetDecimalAsString(ColumnNames.Altura, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Peso() As String
		Get
			If IsColumnNull(ColumnNames.Peso) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Peso)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Peso)
			Else
				Me.Peso = SetDecimalAsString(ColumnNames.Peso, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Pesointerior() As String
		Get
			If IsColumnNull(ColumnNames.Pesointerior) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Pesointerior)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Pesointerior)
			Else
				Me.Pesointerior = SetDecimalAsString(ColumnNames.Pesointerior, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Propietario() As String
		Get
			If IsColumnNull(ColumnNames.Propietario) Then
				Return String.Empty
			Else
				Return GetStringAsString(ColumnNames.Propietario)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Propietario)
			Else
				Me.Propietario = SetStringAsString(ColumnNames.Propietario, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Subtotal() As String
		Get
			If IsColumnNull(ColumnNames.Subtotal) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Subtotal)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Subtotal)
			Else
				Me.Subtotal = SetDecimalAsString(ColumnNames.Subtotal, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Dext() As String
		Get
			If IsColumnNull(ColumnNames.Dext) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Dext)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Dext)
			Else
				Me.Dext = SetDecimalAsString(ColumnNames.Dext, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Dint() As String
		Get
			If IsColumnNull(ColumnNames.Dint) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Dint)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Dint)
			Else
				Me.Dint = SetDecimalAsString(ColumnNames.Dint, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Orden() As String
		Get
			If IsColumnNull(ColumnNames.Orden) Then
				Return String.Empty
			Else
				Return GetIntegerAsString(ColumnNames.Orden)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Orden)
			Else
				Me.Orden = SetIntegerAsString(ColumnNames.Orden, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Pesounitario() As String
		Get
			If IsColumnNull(ColumnNames.Pesounitario) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Pesounitario)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Pesounitario)
			Else
				Me.Pesounitario = SetDecimalAsString(ColumnNames.Pesounitario, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Subtotalunitario() As String
		Get
			If IsColumnNull(ColumnNames.Subtotalunitario) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Subtotalunitario)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Subtotalunitario)
			Else
				Me.Subtotalunitario = SetDecimalAsString(ColumnNames.Subtotalunitario, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Padre() As String
		Get
			If IsColumnNull(ColumnNames.Padre) Then
				Return String.Empty
			Else
				Return GetIntegerAsString(ColumnNames.Padre)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Padre)
			Else
				Me.Padre = SetIntegerAsString(ColumnNames.Padre, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Last s_ property. A new column needs one of these with its own null check and the conversion
	''' pair that matches its type.
	''' </summary>
	Public Overridable Property s_Subtotalnuevo() As String
		Get
			If IsColumnNull(ColumnNames.Subtotalnuevo) Then
				Return String.Empty
			Else
				Return GetDecimalAsString(ColumnNames.Subtotalnuevo)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				SetColumnNull(ColumnNames.Subtotalnuevo)
			Else
				Me.Subtotalnuevo = SetDecimalAsString(ColumnNames.Subtotalnuevo, Value)
			End If
		End Set
	End Property

		
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		' CommandType.StoredProcedure makes SqlClient send CommandText as a procedure name with
		' named parameters, not as SQL text.
		cmd.CommandType = CommandType.StoredProcedure
		' Same naming rule as the load methods: the SchemaStoredProcedure prefix directly before
		' the fixed procedure name, with the whole name in one pair of brackets.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprod2_2000Insert]"
		
        ' Must run before the lookup below, because @Id exists in the collection only after
        ' CreateParameters adds it; a name lookup on a missing parameter throws.
        CreateParameters(cmd)
		
		Dim p As SqlParameter
		' Parameters.Id is read here only for its name, @Id. The new SqlParameter it builds is
		' discarded, and the object changed is the one already in the collection.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output

		Return cmd
	
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprod2_2000Update]"
        
		CreateParameters(cmd) 
		
		Return cmd
	
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_ordenesprod2_2000Delete]"
		
		Dim p As SqlParameter
		' A fresh @Id from Parameters, separate from any instance held by an insert or update
		' command.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column, in the same order as the properties. Each is built fresh by
	''' Parameters and bound to its column through SourceColumn and the Current row version, so a
	''' data adapter fills it from the row being saved. Insert and update both call this, so a
	''' column added here reaches both procedures.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Each Add returns the parameter just added, which is then bound to its column; the local
		' p is reused for every column.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		' Id is included for both insert and update. GetInsertCommand later turns this same object
		' into an output parameter.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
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

		p = cmd.Parameters.Add(Parameters.Aumento)
		p.SourceColumn = ColumnNames.Aumento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Tarifaiva)
		p.SourceColumn = ColumnNames.Tarifaiva
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ccostos)
		p.SourceColumn = ColumnNames.Ccostos
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
		p.SourceColumn = ColumnNames.UNIDADMEDIDA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DOLARES)
		p.SourceColumn = ColumnNames.DOLARES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
		p.SourceColumn = ColumnNames.ENSAMBLADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Factor)
		p.SourceColumn = ColumnNames.Factor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Area)
		p.SourceColumn = ColumnNames.Area
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Figura)
		p.SourceColumn = ColumnNames.Figura
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Base)
		p.SourceColumn = ColumnNames.Base
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Altura)
		p.SourceColumn = ColumnNames.Altura
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Peso)
		p.SourceColumn = ColumnNames.Peso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Pesointerior)
		p.SourceColumn = ColumnNames.Pesointerior
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Propietario)
		p.SourceColumn = ColumnNames.Propietario
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Subtotal)
		p.SourceColumn = ColumnNames.Subtotal
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Dext)
		p.SourceColumn = ColumnNames.Dext
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Dint)
		p.SourceColumn = ColumnNames.Dint
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Orden)
		p.SourceColumn = ColumnNames.Orden
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Pesounitario)
		p.SourceColumn = ColumnNames.Pesounitario
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Subtotalunitario)
		p.SourceColumn = ColumnNames.Subtotalunitario
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Padre)
		p.SourceColumn = ColumnNames.Padre
		p.SourceVersion = DataRowVersion.Current

		' Last binding. A column left out here would not reach the insert or update procedure, and
		' one added without a SourceColumn would not be filled from the row.
		p = cmd.Parameters.Add(Parameters.Subtotalnuevo)
		p.SourceColumn = ColumnNames.Subtotalnuevo
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
	
End Class
