' Maps the rows of the Liquidacionordenesprodt1_2000 source onto a dOOdads SqlClientEntity with 35
' columns. Reads go through the LoadAll and LoadByPrimaryKey stored procedures, and writes go
' through Insert, Update and Delete procedures; every procedure name carries the
' SchemaStoredProcedure prefix. For dynamic queries, the Where and Aggregate clauses create
' per-column WhereParameter and AggregateParameter objects, register them on the entity's Query
' and cache them. Each column appears in parallel lists: a SqlParameter factory, column-name and
' property-name constants with hashtable translators between them, typed properties, and string
' properties that map empty text to database null. FlushData drops both cached clauses, so the
' next query starts from empty caches.
#Region "Namespaces"

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Abstract base that a derived class must extend; none of its own fields hold column values, which
''' live in the base entity's row storage and are reached through the ColumnNames keys. The same 35
''' columns appear in the same order in Parameters, ColumnNames, PropertyNames, StringPropertyNames,
''' the typed and s_ properties, both clause classes and CreateParameters. Adding, removing or
''' renaming a column therefore means editing every one of those lists together, or lookups, filters
''' and writes fall out of step.
''' </summary>
Public MustInherit Class _Liquidacionordenesprodt1_2000
	Inherits SqlClientEntity

	''' <summary>
	''' The base entity gets the same name as both its query source and its mapping name. A derived
	''' constructor runs after this one, so a subclass that needs a different source can overwrite
	''' either value there.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "Liquidacionordenesprodt1_2000"
		Me.MappingName = "Liquidacionordenesprodt1_2000"
	End Sub

	''' <summary>
	''' Behaves exactly like the base AddNew; a derived override can call MyBase.AddNew first and
	''' then fill defaults into the new row.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' Discards this entity's cached clause objects and then lets the base discard its data, so
	''' filters built before the flush are not carried into the next query.
	''' </summary>
	Public Overrides Sub FlushData()
		' Setting the clause fields to Nothing makes the next read of Where or Aggregate build a
		' brand-new clause with empty per-column caches. Without it, Where.Numero would keep
		' returning the WhereParameter cached before the flush instead of creating and registering
		' a new one.
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing
		MyBase.FlushData()
	End Sub

	''' <summary>
	''' Loads whatever rows the LoadAll procedure returns; the Boolean result comes straight from
	''' the base LoadFromSql and is not interpreted here.
	''' </summary>
	Public Function LoadAll() As Boolean
		' The LoadAll procedure takes no arguments, so no parameter dictionary is created and
		' Nothing is passed on.
		Dim parameters As ListDictionary = Nothing
		' The command text is the SchemaStoredProcedure prefix followed by
		' proc_Liquidacionordenesprodt1_2000LoadAll, all inside one pair of square brackets; the
		' load, insert, update and delete builders in this class compose their names the same way
		' and differ only in the suffix.
		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_Liquidacionordenesprodt1_2000LoadAll]", parameters, CommandType.StoredProcedure)
	End Function

	''' <summary>
	''' Looks up rows by Numero through the LoadByPrimaryKey procedure and returns the base
	''' LoadFromSql result unchanged. Overridable, so a derived class can replace how the key lookup
	''' is done. The key travels as the char(12) Numero parameter, so its type and length follow the
	''' Parameters factory below.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean
		Dim parameters As ListDictionary = New ListDictionary()
		' The dictionary key is the SqlParameter created by the Parameters factory and the value
		' is the raw string argument; a fresh parameter object is built on each call, so two loads
		' never share one.
		parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Numero, Numero)
		Return MyBase.LoadFromSql("[" & Me.SchemaStoredProcedure & "proc_Liquidacionordenesprodt1_2000LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
	End Function

#Region "Parameters"
	''' <summary>
	''' Factory for the SqlParameter that goes with each column: the @ name, the SQL type and the
	''' declared size. Every property creates a new SqlParameter on each read instead of returning a
	''' shared one, because an ADO.NET SqlParameter can sit in only one parameter collection at a
	''' time. The insert, update, delete and load commands and each where or aggregate entry
	''' therefore get their own instance. SqlClient binds stored-procedure parameters by name, so
	''' these @ names must match the procedures' declared parameters.
	''' </summary>
	Protected Class Parameters

		''' <summary>
		''' Fixed-length char of 12; it is the only parameter passed by LoadByPrimaryKey and
		''' GetDeleteCommand, so its type and size govern how a single row is located.
		''' </summary>
		Public Shared ReadOnly Property Numero() As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property

		''' <summary>
		''' Variable-length text of at most 3 characters, unlike the fixed-length char parameters
		''' around it.
		''' </summary>
		Public Shared ReadOnly Property Tipoorden() As SqlParameter
			Get
				Return New SqlParameter("@Tipoorden", SqlDbType.VarChar, 3)
			End Get
		End Property

		''' <summary>
		''' Fixed-length char of 20; the width here should follow the column definition if that ever
		''' changes.
		''' </summary>
		Public Shared ReadOnly Property Nit() As SqlParameter
			Get
				Return New SqlParameter("@Nit", SqlDbType.Char, 20)
			End Get
		End Property

		''' <summary>
		''' Declared as char(6) text, not as a date type, so whatever text the caller puts in Mes is
		''' passed through without any date conversion.
		''' </summary>
		Public Shared ReadOnly Property Mes() As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property

		''' <summary>
		''' DateTime is a fixed-size SQL type, so the size of 0 given here has no effect; the type
		''' alone fixes the length.
		''' </summary>
		Public Shared ReadOnly Property FECHACREACION() As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property

		''' <summary>
		''' Same DateTime shape as FECHACREACION, with no size or precision of its own.
		''' </summary>
		Public Shared ReadOnly Property Fecha() As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		''' <summary>
		''' Same DateTime shape as FECHACREACION and Fecha.
		''' </summary>
		Public Shared ReadOnly Property Fechaentrega() As SqlParameter
			Get
				Return New SqlParameter("@Fechaentrega", SqlDbType.DateTime, 0)
			End Get
		End Property

		''' <summary>
		''' Variable-length text of at most 20 characters, the same width as the six T-codigo
		''' parameters.
		''' </summary>
		Public Shared ReadOnly Property Referencia() As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 20)
			End Get
		End Property

		''' <summary>
		''' Fixed-length char of 3, the same shape as BODEGA and ZONA.
		''' </summary>
		Public Shared ReadOnly Property BODEGALIQUIDAR() As SqlParameter
			Get
				Return New SqlParameter("@BODEGALIQUIDAR", SqlDbType.Char, 3)
			End Get
		End Property

		''' <summary>
		''' Fixed-length char of 3, built the same way as BODEGALIQUIDAR.
		''' </summary>
		Public Shared ReadOnly Property BODEGA() As SqlParameter
			Get
				Return New SqlParameter("@BODEGA", SqlDbType.Char, 3)
			End Get
		End Property

		''' <summary>
		''' SqlDbType.Int with a size of 0, which is ignored for this fixed-size type; it pairs with
		''' the Integer-typed Anulado property.
		''' </summary>
		Public Shared ReadOnly Property Anulado() As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property

		''' <summary>
		''' Int parameter built the same way as Anulado; it pairs with the Integer-typed Espera
		''' property.
		''' </summary>
		Public Shared ReadOnly Property Espera() As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
			End Get
		End Property

		''' <summary>
		''' Decimal with a size of 0 and no precision or scale set, so this factory fixes only the
		''' SQL type. Consumoliquidar, Totalprendasconfeccionar, Totaltelaliquidada and T1consumo to
		''' T6consumo are declared the same way.
		''' </summary>
		Public Shared ReadOnly Property Valor() As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Fixed-length char of 8.
		''' </summary>
		Public Shared ReadOnly Property CLAVEUSUARIO() As SqlParameter
			Get
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.Char, 8)
			End Get
		End Property

		''' <summary>
		''' Variable-length text of up to 4000 characters, the widest string parameter here;
		''' Campana, Ordencompra and Ordencomproducciontextil share this width.
		''' </summary>
		Public Shared ReadOnly Property OBSERVACIONES() As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 4000)
			End Get
		End Property

		''' <summary>
		''' Fixed-length char of 30, the widest of the fixed-length char parameters in this class.
		''' </summary>
		Public Shared ReadOnly Property SITIOENT() As SqlParameter
			Get
				Return New SqlParameter("@SITIOENT", SqlDbType.Char, 30)
			End Get
		End Property

		''' <summary>
		''' Fixed-length char of 3, the same width as the two BODEGA parameters.
		''' </summary>
		Public Shared ReadOnly Property ZONA() As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.Char, 3)
			End Get
		End Property

		''' <summary>
		''' Decimal with only the type fixed, like Valor.
		''' </summary>
		Public Shared ReadOnly Property Consumoliquidar() As SqlParameter
			Get
				Return New SqlParameter("@Consumoliquidar", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Decimal built like Valor, even though it backs a Decimal property rather than an Integer
		''' one.
		''' </summary>
		Public Shared ReadOnly Property Totalprendasconfeccionar() As SqlParameter
			Get
				Return New SqlParameter("@Totalprendasconfeccionar", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Decimal with only the type fixed, like Valor.
		''' </summary>
		Public Shared ReadOnly Property Totaltelaliquidada() As SqlParameter
			Get
				Return New SqlParameter("@Totaltelaliquidada", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Varchar of 4000, the same shape as OBSERVACIONES.
		''' </summary>
		Public Shared ReadOnly Property Campana() As SqlParameter
			Get
				Return New SqlParameter("@Campana", SqlDbType.VarChar, 4000)
			End Get
		End Property

		''' <summary>
		''' Varchar of 4000, the same shape as OBSERVACIONES.
		''' </summary>
		Public Shared ReadOnly Property Ordencompra() As SqlParameter
			Get
				Return New SqlParameter("@Ordencompra", SqlDbType.VarChar, 4000)
			End Get
		End Property

		''' <summary>
		''' Varchar of 4000; its name is the longest parameter name in the class, and the procedures
		''' must declare it with exactly this spelling.
		''' </summary>
		Public Shared ReadOnly Property Ordencomproducciontextil() As SqlParameter
			Get
				Return New SqlParameter("@Ordencomproducciontextil", SqlDbType.VarChar, 4000)
			End Get
		End Property

		''' <summary>
		''' First of six parallel text slots, T1codigo to T6codigo, each a varchar of 20; each slot
		''' has a decimal partner with the same digit among T1consumo to T6consumo.
		''' </summary>
		Public Shared ReadOnly Property T1codigo() As SqlParameter
			Get
				Return New SqlParameter("@T1codigo", SqlDbType.VarChar, 20)
			End Get
		End Property

		''' <summary>
		''' Second text slot, identical in type and size to T1codigo.
		''' </summary>
		Public Shared ReadOnly Property T2codigo() As SqlParameter
			Get
				Return New SqlParameter("@T2codigo", SqlDbType.VarChar, 20)
			End Get
		End Property

		''' <summary>
		''' Third text slot, identical in type and size to T1codigo.
		''' </summary>
		Public Shared ReadOnly Property T3codigo() As SqlParameter
			Get
				Return New SqlParameter("@T3codigo", SqlDbType.VarChar, 20)
			End Get
		End Property

		''' <summary>
		''' Fourth text slot, identical in type and size to T1codigo.
		''' </summary>
		Public Shared ReadOnly Property T4codigo() As SqlParameter
			Get
				Return New SqlParameter("@T4codigo", SqlDbType.VarChar, 20)
			End Get
		End Property

		''' <summary>
		''' Fifth text slot, identical in type and size to T1codigo.
		''' </summary>
		Public Shared ReadOnly Property T5codigo() As SqlParameter
			Get
				Return New SqlParameter("@T5codigo", SqlDbType.VarChar, 20)
			End Get
		End Property

		''' <summary>
		''' Sixth and last text slot; there is no seventh slot in any of the lists in this class.
		''' </summary>
		Public Shared ReadOnly Property T6codigo() As SqlParameter
			Get
				Return New SqlParameter("@T6codigo", SqlDbType.VarChar, 20)
			End Get
		End Property

		''' <summary>
		''' First of the six decimal slots that pair by digit with T1codigo to T6codigo. No rule in
		''' this class ties a codigo slot to its consumo slot, so one can be set without the other.
		''' </summary>
		Public Shared ReadOnly Property T1consumo() As SqlParameter
			Get
				Return New SqlParameter("@T1consumo", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Second decimal slot, declared like T1consumo.
		''' </summary>
		Public Shared ReadOnly Property T2consumo() As SqlParameter
			Get
				Return New SqlParameter("@T2consumo", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Third decimal slot, declared like T1consumo.
		''' </summary>
		Public Shared ReadOnly Property T3consumo() As SqlParameter
			Get
				Return New SqlParameter("@T3consumo", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Fourth decimal slot, declared like T1consumo.
		''' </summary>
		Public Shared ReadOnly Property T4consumo() As SqlParameter
			Get
				Return New SqlParameter("@T4consumo", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Fifth decimal slot, declared like T1consumo.
		''' </summary>
		Public Shared ReadOnly Property T5consumo() As SqlParameter
			Get
				Return New SqlParameter("@T5consumo", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' Sixth decimal slot, the last parameter in the factory.
		''' </summary>
		Public Shared ReadOnly Property T6consumo() As SqlParameter
			Get
				Return New SqlParameter("@T6consumo", SqlDbType.Decimal, 0)
			End Get
		End Property

	End Class
#End Region

#Region "ColumnNames"
	''' <summary>
	''' Database column names, used as keys for every value read and write on the base entity and as
	''' SourceColumn on command parameters. Most differ from their property names only by case,
	''' numero against Numero, while FECHACREACION, BODEGALIQUIDAR, BODEGA, CLAVEUSUARIO,
	''' OBSERVACIONES, SITIOENT and ZONA are spelled the same in both lists.
	''' </summary>
	Public Class ColumnNames

		''' <summary>
		''' Lower-case spelling; each typed getter, typed setter and s_ property for Numero reads
		''' and writes the row through this exact string.
		''' </summary>
		Public Const Numero As String = "numero"
		Public Const Tipoorden As String = "tipoorden"
		Public Const Nit As String = "nit"
		Public Const Mes As String = "mes"
		''' <summary>
		''' Upper-case spelling, identical to the matching PropertyNames constant, so translating it
		''' in either direction returns the same text.
		''' </summary>
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const Fecha As String = "fecha"
		Public Const Fechaentrega As String = "fechaentrega"
		Public Const Referencia As String = "referencia"
		Public Const BODEGALIQUIDAR As String = "BODEGALIQUIDAR"
		Public Const BODEGA As String = "BODEGA"
		Public Const Anulado As String = "anulado"
		Public Const Espera As String = "espera"
		Public Const Valor As String = "valor"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const SITIOENT As String = "SITIOENT"
		Public Const ZONA As String = "ZONA"
		Public Const Consumoliquidar As String = "consumoliquidar"
		Public Const Totalprendasconfeccionar As String = "totalprendasconfeccionar"
		Public Const Totaltelaliquidada As String = "totaltelaliquidada"
		Public Const Campana As String = "campana"
		Public Const Ordencompra As String = "ordencompra"
		Public Const Ordencomproducciontextil As String = "ordencomproducciontextil"
		Public Const T1codigo As String = "t1codigo"
		Public Const T2codigo As String = "t2codigo"
		Public Const T3codigo As String = "t3codigo"
		Public Const T4codigo As String = "t4codigo"
		Public Const T5codigo As String = "t5codigo"
		Public Const T6codigo As String = "t6codigo"
		Public Const T1consumo As String = "t1consumo"
		Public Const T2consumo As String = "t2consumo"
		Public Const T3consumo As String = "t3consumo"
		Public Const T4consumo As String = "t4consumo"
		Public Const T5consumo As String = "t5consumo"
		Public Const T6consumo As String = "t6consumo"

		''' <summary>
		''' Translates a column name into a property name, building the shared lookup table on the
		''' first call. The Hashtable compares keys with default case-sensitive string equality, so
		''' ToPropertyName("numero") returns "Numero", while ToPropertyName("Numero") finds no key
		''' and returns Nothing. An unknown name likewise yields Nothing instead of raising an
		''' error.
		''' </summary>
		Public Shared Function ToPropertyName(ByVal columnName As String) As String

			' ht is Shared, so the table is filled once per application domain and every later
			' call, from any instance, reuses it.
			If ht Is Nothing Then

				' The new table is assigned to ht before it is filled, and the check above looks
				' only at whether ht is Nothing, not at whether the table is complete.
				ht = New Hashtable

				' Inside ColumnNames, the bare name Numero resolves to this class's own constant,
				' "numero", which becomes the key; the value is qualified explicitly with
				' PropertyNames. The 35 entries must stay in step with both constant lists.
				ht(Numero) = _Liquidacionordenesprodt1_2000.PropertyNames.Numero
				ht(Tipoorden) = _Liquidacionordenesprodt1_2000.PropertyNames.Tipoorden
				ht(Nit) = _Liquidacionordenesprodt1_2000.PropertyNames.Nit
				ht(Mes) = _Liquidacionordenesprodt1_2000.PropertyNames.Mes
				ht(FECHACREACION) = _Liquidacionordenesprodt1_2000.PropertyNames.FECHACREACION
				ht(Fecha) = _Liquidacionordenesprodt1_2000.PropertyNames.Fecha
				ht(Fechaentrega) = _Liquidacionordenesprodt1_2000.PropertyNames.Fechaentrega
				ht(Referencia) = _Liquidacionordenesprodt1_2000.PropertyNames.Referencia
				ht(BODEGALIQUIDAR) = _Liquidacionordenesprodt1_2000.PropertyNames.BODEGALIQUIDAR
				ht(BODEGA) = _Liquidacionordenesprodt1_2000.PropertyNames.BODEGA
				ht(Anulado) = _Liquidacionordenesprodt1_2000.PropertyNames.Anulado
				ht(Espera) = _Liquidacionordenesprodt1_2000.PropertyNames.Espera
				ht(Valor) = _Liquidacionordenesprodt1_2000.PropertyNames.Valor
				ht(CLAVEUSUARIO) = _Liquidacionordenesprodt1_2000.PropertyNames.CLAVEUSUARIO
				ht(OBSERVACIONES) = _Liquidacionordenesprodt1_2000.PropertyNames.OBSERVACIONES
				ht(SITIOENT) = _Liquidacionordenesprodt1_2000.PropertyNames.SITIOENT
				ht(ZONA) = _Liquidacionordenesprodt1_2000.PropertyNames.ZONA
				ht(Consumoliquidar) = _Liquidacionordenesprodt1_2000.PropertyNames.Consumoliquidar
				ht(Totalprendasconfeccionar) = _Liquidacionordenesprodt1_2000.PropertyNames.Totalprendasconfeccionar
				ht(Totaltelaliquidada) = _Liquidacionordenesprodt1_2000.PropertyNames.Totaltelaliquidada
				ht(Campana) = _Liquidacionordenesprodt1_2000.PropertyNames.Campana
				ht(Ordencompra) = _Liquidacionordenesprodt1_2000.PropertyNames.Ordencompra
				ht(Ordencomproducciontextil) = _Liquidacionordenesprodt1_2000.PropertyNames.Ordencomproducciontextil
				ht(T1codigo) = _Liquidacionordenesprodt1_2000.PropertyNames.T1codigo
				ht(T2codigo) = _Liquidacionordenesprodt1_2000.PropertyNames.T2codigo
				ht(T3codigo) = _Liquidacionordenesprodt1_2000.PropertyNames.T3codigo
				ht(T4codigo) = _Liquidacionordenesprodt1_2000.PropertyNames.T4codigo
				ht(T5codigo) = _Liquidacionordenesprodt1_2000.PropertyNames.T5codigo
				ht(T6codigo) = _Liquidacionordenesprodt1_2000.PropertyNames.T6codigo
				ht(T1consumo) = _Liquidacionordenesprodt1_2000.PropertyNames.T1consumo
				ht(T2consumo) = _Liquidacionordenesprodt1_2000.PropertyNames.T2consumo
				ht(T3consumo) = _Liquidacionordenesprodt1_2000.PropertyNames.T3consumo
				ht(T4consumo) = _Liquidacionordenesprodt1_2000.PropertyNames.T4consumo
				ht(T5consumo) = _Liquidacionordenesprodt1_2000.PropertyNames.T5consumo
				ht(T6consumo) = _Liquidacionordenesprodt1_2000.PropertyNames.T6consumo

			End If

			' Indexing a Hashtable with a missing key gives Nothing, and CType of Nothing to
			' String stays Nothing, so callers must be ready for a Nothing result.
			Return CType(ht(columnName), String)

		End Function

		''' <summary>
		''' Shared lookup table for ToPropertyName; Nothing means the map has not been built yet.
		''' </summary>
		Private Shared ht As Hashtable = Nothing
	End Class
#End Region

#Region "PropertyNames"
	''' <summary>
	''' Property names of this entity, spelled exactly as the typed properties are declared, for
	''' callers that refer to a field by property rather than by database column.
	''' </summary>
	Public Class PropertyNames

		Public Const Numero As String = "Numero"
		Public Const Tipoorden As String = "Tipoorden"
		Public Const Nit As String = "Nit"
		Public Const Mes As String = "Mes"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const Fecha As String = "Fecha"
		Public Const Fechaentrega As String = "Fechaentrega"
		Public Const Referencia As String = "Referencia"
		Public Const BODEGALIQUIDAR As String = "BODEGALIQUIDAR"
		Public Const BODEGA As String = "BODEGA"
		Public Const Anulado As String = "Anulado"
		Public Const Espera As String = "Espera"
		Public Const Valor As String = "Valor"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const SITIOENT As String = "SITIOENT"
		Public Const ZONA As String = "ZONA"
		Public Const Consumoliquidar As String = "Consumoliquidar"
		Public Const Totalprendasconfeccionar As String = "Totalprendasconfeccionar"
		Public Const Totaltelaliquidada As String = "Totaltelaliquidada"
		Public Const Campana As String = "Campana"
		Public Const Ordencompra As String = "Ordencompra"
		Public Const Ordencomproducciontextil As String = "Ordencomproducciontextil"
		Public Const T1codigo As String = "T1codigo"
		Public Const T2codigo As String = "T2codigo"
		Public Const T3codigo As String = "T3codigo"
		Public Const T4codigo As String = "T4codigo"
		Public Const T5codigo As String = "T5codigo"
		Public Const T6codigo As String = "T6codigo"
		Public Const T1consumo As String = "T1consumo"
		Public Const T2consumo As String = "T2consumo"
		Public Const T3consumo As String = "T3consumo"
		Public Const T4consumo As String = "T4consumo"
		Public Const T5consumo As String = "T5consumo"
		Public Const T6consumo As String = "T6consumo"

		''' <summary>
		''' Inverse of ToPropertyName: a property name goes in and a column name comes out. For
		''' example, ToColumnName("Totaltelaliquidada") gives "totaltelaliquidada", while
		''' ToColumnName("ZONA") gives back "ZONA", because both spellings are upper case.
		''' </summary>
		Public Shared Function ToColumnName(ByVal propertyName As String) As String

			' Built lazily in its own Shared Hashtable, separate from the ColumnNames table, so
			' using one translator never builds the other.
			If ht Is Nothing Then

				ht = New Hashtable

				' Inside PropertyNames, the bare name Numero resolves to "Numero" from this class,
				' which becomes the key, and the value is the ColumnNames constant; this is the
				' mirror image of the map in ToPropertyName.
				ht(Numero) = _Liquidacionordenesprodt1_2000.ColumnNames.Numero
				ht(Tipoorden) = _Liquidacionordenesprodt1_2000.ColumnNames.Tipoorden
				ht(Nit) = _Liquidacionordenesprodt1_2000.ColumnNames.Nit
				ht(Mes) = _Liquidacionordenesprodt1_2000.ColumnNames.Mes
				ht(FECHACREACION) = _Liquidacionordenesprodt1_2000.ColumnNames.FECHACREACION
				ht(Fecha) = _Liquidacionordenesprodt1_2000.ColumnNames.Fecha
				ht(Fechaentrega) = _Liquidacionordenesprodt1_2000.ColumnNames.Fechaentrega
				ht(Referencia) = _Liquidacionordenesprodt1_2000.ColumnNames.Referencia
				ht(BODEGALIQUIDAR) = _Liquidacionordenesprodt1_2000.ColumnNames.BODEGALIQUIDAR
				ht(BODEGA) = _Liquidacionordenesprodt1_2000.ColumnNames.BODEGA
				ht(Anulado) = _Liquidacionordenesprodt1_2000.ColumnNames.Anulado
				ht(Espera) = _Liquidacionordenesprodt1_2000.ColumnNames.Espera
				ht(Valor) = _Liquidacionordenesprodt1_2000.ColumnNames.Valor
				ht(CLAVEUSUARIO) = _Liquidacionordenesprodt1_2000.ColumnNames.CLAVEUSUARIO
				ht(OBSERVACIONES) = _Liquidacionordenesprodt1_2000.ColumnNames.OBSERVACIONES
				ht(SITIOENT) = _Liquidacionordenesprodt1_2000.ColumnNames.SITIOENT
				ht(ZONA) = _Liquidacionordenesprodt1_2000.ColumnNames.ZONA
				ht(Consumoliquidar) = _Liquidacionordenesprodt1_2000.ColumnNames.Consumoliquidar
				ht(Totalprendasconfeccionar) = _Liquidacionordenesprodt1_2000.ColumnNames.Totalprendasconfeccionar
				ht(Totaltelaliquidada) = _Liquidacionordenesprodt1_2000.ColumnNames.Totaltelaliquidada
				ht(Campana) = _Liquidacionordenesprodt1_2000.ColumnNames.Campana
				ht(Ordencompra) = _Liquidacionordenesprodt1_2000.ColumnNames.Ordencompra
				ht(Ordencomproducciontextil) = _Liquidacionordenesprodt1_2000.ColumnNames.Ordencomproducciontextil
				ht(T1codigo) = _Liquidacionordenesprodt1_2000.ColumnNames.T1codigo
				ht(T2codigo) = _Liquidacionordenesprodt1_2000.ColumnNames.T2codigo
				ht(T3codigo) = _Liquidacionordenesprodt1_2000.ColumnNames.T3codigo
				ht(T4codigo) = _Liquidacionordenesprodt1_2000.ColumnNames.T4codigo
				ht(T5codigo) = _Liquidacionordenesprodt1_2000.ColumnNames.T5codigo
				ht(T6codigo) = _Liquidacionordenesprodt1_2000.ColumnNames.T6codigo
				ht(T1consumo) = _Liquidacionordenesprodt1_2000.ColumnNames.T1consumo
				ht(T2consumo) = _Liquidacionordenesprodt1_2000.ColumnNames.T2consumo
				ht(T3consumo) = _Liquidacionordenesprodt1_2000.ColumnNames.T3consumo
				ht(T4consumo) = _Liquidacionordenesprodt1_2000.ColumnNames.T4consumo
				ht(T5consumo) = _Liquidacionordenesprodt1_2000.ColumnNames.T5consumo
				ht(T6consumo) = _Liquidacionordenesprodt1_2000.ColumnNames.T6consumo

			End If

			' A property name given in the wrong case, such as "numero", finds no entry and
			' returns Nothing.
			Return CType(ht(propertyName), String)

		End Function

		''' <summary>
		''' Shared cache for ToColumnName; it stays Nothing until the first call fills it.
		''' </summary>
		Private Shared ht As Hashtable = Nothing

	End Class
#End Region

#Region "StringPropertyNames"
	''' <summary>
	''' Names of the text-form s_ properties, one per column, each formed by putting s_ in front of
	''' the property name, such as s_Numero for Numero.
	''' </summary>
	Public Class StringPropertyNames

		''' <summary>
		''' Matches the s_Numero property declared further down; renaming that property means
		''' changing this constant too.
		''' </summary>
		Public Const Numero As String = "s_Numero"
		Public Const Tipoorden As String = "s_Tipoorden"
		Public Const Nit As String = "s_Nit"
		Public Const Mes As String = "s_Mes"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const Fecha As String = "s_Fecha"
		Public Const Fechaentrega As String = "s_Fechaentrega"
		Public Const Referencia As String = "s_Referencia"
		Public Const BODEGALIQUIDAR As String = "s_BODEGALIQUIDAR"
		Public Const BODEGA As String = "s_BODEGA"
		Public Const Anulado As String = "s_Anulado"
		Public Const Espera As String = "s_Espera"
		Public Const Valor As String = "s_Valor"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const SITIOENT As String = "s_SITIOENT"
		Public Const ZONA As String = "s_ZONA"
		Public Const Consumoliquidar As String = "s_Consumoliquidar"
		Public Const Totalprendasconfeccionar As String = "s_Totalprendasconfeccionar"
		Public Const Totaltelaliquidada As String = "s_Totaltelaliquidada"
		Public Const Campana As String = "s_Campana"
		Public Const Ordencompra As String = "s_Ordencompra"
		Public Const Ordencomproducciontextil As String = "s_Ordencomproducciontextil"
		Public Const T1codigo As String = "s_T1codigo"
		Public Const T2codigo As String = "s_T2codigo"
		Public Const T3codigo As String = "s_T3codigo"
		Public Const T4codigo As String = "s_T4codigo"
		Public Const T5codigo As String = "s_T5codigo"
		Public Const T6codigo As String = "s_T6codigo"
		Public Const T1consumo As String = "s_T1consumo"
		Public Const T2consumo As String = "s_T2consumo"
		Public Const T3consumo As String = "s_T3consumo"
		Public Const T4consumo As String = "s_T4consumo"
		Public Const T5consumo As String = "s_T5consumo"
		Public Const T6consumo As String = "s_T6consumo"

	End Class
#End Region

#Region "Properties"
		''' <summary>
		''' Typed accessors: each getter asks the base entity for the value stored under its
		''' ColumnNames key, and each setter writes under the same key. They are Overridable, and
		''' every s_ setter assigns through them, so an override also runs when a value arrives as
		''' text. How a database null comes back through a typed getter is decided by the base
		''' GetString, GetDateTime and similar methods; to tell null apart from a value, use the s_
		''' property or IsColumnNull.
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
		''' Plain string; the limit of 3 characters appears only in the Tipoorden parameter, not
		''' here.
		''' </summary>
		Public Overridable Property Tipoorden As String
			Get
				Return MyBase.GetString(ColumnNames.Tipoorden)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Tipoorden, Value)
			End Set
		End Property

		''' <summary>
		''' Stored as a string, with no padding or trimming applied by this class.
		''' </summary>
		Public Overridable Property Nit As String
			Get
				Return MyBase.GetString(ColumnNames.Nit)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Nit, Value)
			End Set
		End Property

		''' <summary>
		''' String-typed to match the char(6) parameter; no length or format check happens here.
		''' </summary>
		Public Overridable Property Mes As String
			Get
				Return MyBase.GetString(ColumnNames.Mes)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Mes, Value)
			End Set
		End Property

		''' <summary>
		''' DateTime-typed; FECHACREACION, Fecha and Fechaentrega pass straight through the base
		''' GetDateTime and SetDateTime with no conversion in this class.
		''' </summary>
		Public Overridable Property FECHACREACION As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
			End Set
		End Property

		Public Overridable Property Fecha As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fecha)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fecha, Value)
			End Set
		End Property

		Public Overridable Property Fechaentrega As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.Fechaentrega)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.Fechaentrega, Value)
			End Set
		End Property

		''' <summary>
		''' Plain string; the width of 20 is declared only in the Referencia parameter.
		''' </summary>
		Public Overridable Property Referencia As String
			Get
				Return MyBase.GetString(ColumnNames.Referencia)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Referencia, Value)
			End Set
		End Property

		''' <summary>
		''' String-typed column addressed by the upper-case key BODEGALIQUIDAR, which is also its
		''' property name.
		''' </summary>
		Public Overridable Property BODEGALIQUIDAR As String
			Get
				Return MyBase.GetString(ColumnNames.BODEGALIQUIDAR)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.BODEGALIQUIDAR, Value)
			End Set
		End Property

		Public Overridable Property BODEGA As String
			Get
				Return MyBase.GetString(ColumnNames.BODEGA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.BODEGA, Value)
			End Set
		End Property

		''' <summary>
		''' Integer-typed, read and written through the base GetInteger and SetInteger; Espera
		''' follows the same pattern.
		''' </summary>
		Public Overridable Property Anulado As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Anulado)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Anulado, Value)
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

		''' <summary>
		''' Decimal-typed; this class applies no rounding or scale of its own before handing the
		''' value to SetDecimal.
		''' </summary>
		Public Overridable Property Valor As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Valor)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Valor, Value)
			End Set
		End Property

		''' <summary>
		''' Plain string column; its width of 8 appears only in the parameter factory.
		''' </summary>
		Public Overridable Property CLAVEUSUARIO As String
			Get
				Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
			End Set
		End Property

		''' <summary>
		''' Plain string column; its varchar(4000) width appears only in the parameter factory.
		''' </summary>
		Public Overridable Property OBSERVACIONES As String
			Get
				Return MyBase.GetString(ColumnNames.OBSERVACIONES)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.OBSERVACIONES, Value)
			End Set
		End Property

		Public Overridable Property SITIOENT As String
			Get
				Return MyBase.GetString(ColumnNames.SITIOENT)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.SITIOENT, Value)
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

		''' <summary>
		''' Decimal column, handled like Valor through GetDecimal and SetDecimal.
		''' </summary>
		Public Overridable Property Consumoliquidar As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Consumoliquidar)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Consumoliquidar, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal-typed, so fractional values are accepted here; nothing in this class restricts
		''' it to whole numbers.
		''' </summary>
		Public Overridable Property Totalprendasconfeccionar As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Totalprendasconfeccionar)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Totalprendasconfeccionar, Value)
			End Set
		End Property

		Public Overridable Property Totaltelaliquidada As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.Totaltelaliquidada)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.Totaltelaliquidada, Value)
			End Set
		End Property

		''' <summary>
		''' Plain string backed by the wide varchar parameter of 4000.
		''' </summary>
		Public Overridable Property Campana As String
			Get
				Return MyBase.GetString(ColumnNames.Campana)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Campana, Value)
			End Set
		End Property

		Public Overridable Property Ordencompra As String
			Get
				Return MyBase.GetString(ColumnNames.Ordencompra)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Ordencompra, Value)
			End Set
		End Property

		Public Overridable Property Ordencomproducciontextil As String
			Get
				Return MyBase.GetString(ColumnNames.Ordencomproducciontextil)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Ordencomproducciontextil, Value)
			End Set
		End Property

		''' <summary>
		''' First of the six text slots; T2codigo to T6codigo below differ only in the column key
		''' they pass to the base.
		''' </summary>
		Public Overridable Property T1codigo As String
			Get
				Return MyBase.GetString(ColumnNames.T1codigo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.T1codigo, Value)
			End Set
		End Property

		Public Overridable Property T2codigo As String
			Get
				Return MyBase.GetString(ColumnNames.T2codigo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.T2codigo, Value)
			End Set
		End Property

		Public Overridable Property T3codigo As String
			Get
				Return MyBase.GetString(ColumnNames.T3codigo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.T3codigo, Value)
			End Set
		End Property

		Public Overridable Property T4codigo As String
			Get
				Return MyBase.GetString(ColumnNames.T4codigo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.T4codigo, Value)
			End Set
		End Property

		Public Overridable Property T5codigo As String
			Get
				Return MyBase.GetString(ColumnNames.T5codigo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.T5codigo, Value)
			End Set
		End Property

		Public Overridable Property T6codigo As String
			Get
				Return MyBase.GetString(ColumnNames.T6codigo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.T6codigo, Value)
			End Set
		End Property

		''' <summary>
		''' First of the six decimal slots, paired by digit with the text slots above.
		''' </summary>
		Public Overridable Property T1consumo As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.T1consumo)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.T1consumo, Value)
			End Set
		End Property

		Public Overridable Property T2consumo As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.T2consumo)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.T2consumo, Value)
			End Set
		End Property

		Public Overridable Property T3consumo As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.T3consumo)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.T3consumo, Value)
			End Set
		End Property

		Public Overridable Property T4consumo As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.T4consumo)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.T4consumo, Value)
			End Set
		End Property

		Public Overridable Property T5consumo As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.T5consumo)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.T5consumo, Value)
			End Set
		End Property

		Public Overridable Property T6consumo As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.T6consumo)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.T6consumo, Value)
			End Set
		End Property

#End Region

#Region "String Properties"

    ''' <summary>
    ''' Text view of Numero. A null column reads as an empty string, and an empty string written
    ''' here sets the column to null, so a null read out and written back stays null. A real value
    ''' is turned into text by the base GetStringAsString and parsed back by SetStringAsString.
    ''' </summary>
    Public Overridable Property s_Numero As String
        Get
			' The null check comes before any conversion, so the base converter is never asked to
			' format a null column.
			If MyBase.IsColumnNull(ColumnNames.Numero) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Numero)
			End If
        End Get
        Set(ByVal Value As String)
			' VB string equality treats Nothing as equal to an empty string, so assigning Nothing
			' nulls the column just as assigning "" does.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Numero)
			Else
				' The value returned by SetStringAsString is assigned through the typed Numero
				' property, so that property's setter, including any override in a derived class,
				' performs the last write to the column.
				Numero = MyBase.SetStringAsString(ColumnNames.Numero, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-text rules as s_Numero, applied to Tipoorden.
    ''' </summary>
    Public Overridable Property s_Tipoorden As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Tipoorden) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Tipoorden)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Tipoorden)
			Else
				Tipoorden = MyBase.SetStringAsString(ColumnNames.Tipoorden, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_Nit As String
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
				Nit = MyBase.SetStringAsString(ColumnNames.Nit, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Text view of Mes; assigning "" stores null, not a blank string.
    ''' </summary>
    Public Overridable Property s_Mes As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Mes) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Mes)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Mes)
			Else
				Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Text view of FECHACREACION. A null column reads as an empty string, and empty text writes
    ''' null. Other text goes to the base SetDateTimeAsString, and the DateTime it returns is stored
    ''' through the typed property. The text format, and what happens with text that is not a date,
    ''' are decided by the base methods, not here.
    ''' </summary>
    Public Overridable Property s_FECHACREACION As String
        Get
			If MyBase.IsColumnNull(ColumnNames.FECHACREACION) Then
				Return String.Empty
			Else
				' Formatting of the date as text is done by the base GetDateTimeAsString, not by
				' this class.
				Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.FECHACREACION)
			Else
				' The DateTime that comes back from SetDateTimeAsString is written through the
				' FECHACREACION property, so that setter runs last.
				FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-text rules as s_FECHACREACION, applied to Fecha.
    ''' </summary>
    Public Overridable Property s_Fecha As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Fecha) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Fecha)
			Else
				Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-text rules as s_FECHACREACION, applied to Fechaentrega.
    ''' </summary>
    Public Overridable Property s_Fechaentrega As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Fechaentrega) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fechaentrega)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Fechaentrega)
			Else
				Fechaentrega = MyBase.SetDateTimeAsString(ColumnNames.Fechaentrega, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Text view of Referencia; clearing the text nulls the column rather than storing an empty
    ''' string.
    ''' </summary>
    Public Overridable Property s_Referencia As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Referencia) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Referencia)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Referencia)
			Else
				Referencia = MyBase.SetStringAsString(ColumnNames.Referencia, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_BODEGALIQUIDAR As String
        Get
			If MyBase.IsColumnNull(ColumnNames.BODEGALIQUIDAR) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.BODEGALIQUIDAR)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.BODEGALIQUIDAR)
			Else
				BODEGALIQUIDAR = MyBase.SetStringAsString(ColumnNames.BODEGALIQUIDAR, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_BODEGA As String
        Get
			If MyBase.IsColumnNull(ColumnNames.BODEGA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.BODEGA)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.BODEGA)
			Else
				BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Integer column as text. Null reads as an empty string and an empty string writes null, so ""
    ''' cannot be used to mean zero; to store 0, the text "0" has to be assigned.
    ''' </summary>
    Public Overridable Property s_Anulado As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Anulado) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Anulado)
			Else
				' The base SetIntegerAsString converts the text, and the result is stored through
				' the Anulado property.
				Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as s_Anulado: "" means null and "0" means zero.
    ''' </summary>
    Public Overridable Property s_Espera As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Espera) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Espera)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Espera)
			Else
				Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal as text. Empty text writes null; any other text is parsed by the base
    ''' SetDecimalAsString under its own number-format rules and then stored through Valor.
    ''' </summary>
    Public Overridable Property s_Valor As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Valor) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Valor)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Valor)
			Else
				Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Text view of CLAVEUSUARIO; an empty string nulls the column.
    ''' </summary>
    Public Overridable Property s_CLAVEUSUARIO As String
        Get
			If MyBase.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CLAVEUSUARIO)
			Else
				CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' An empty observation cannot be stored as empty text through this property; assigning ""
    ''' makes the column null.
    ''' </summary>
    Public Overridable Property s_OBSERVACIONES As String
        Get
			If MyBase.IsColumnNull(ColumnNames.OBSERVACIONES) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONES)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.OBSERVACIONES)
			Else
				OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_SITIOENT As String
        Get
			If MyBase.IsColumnNull(ColumnNames.SITIOENT) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.SITIOENT)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.SITIOENT)
			Else
				SITIOENT = MyBase.SetStringAsString(ColumnNames.SITIOENT, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Text view of ZONA with the same null and empty-text rules as the other string columns.
    ''' </summary>
    Public Overridable Property s_ZONA As String
        Get
			If MyBase.IsColumnNull(ColumnNames.ZONA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.ZONA)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.ZONA)
			Else
				ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Same null and empty-text handling as s_Valor, applied to the Consumoliquidar decimal.
    ''' </summary>
    Public Overridable Property s_Consumoliquidar As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Consumoliquidar) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Consumoliquidar)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Consumoliquidar)
			Else
				Consumoliquidar = MyBase.SetDecimalAsString(ColumnNames.Consumoliquidar, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal as text; "" nulls the column, and "0" stores zero.
    ''' </summary>
    Public Overridable Property s_Totalprendasconfeccionar As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Totalprendasconfeccionar) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Totalprendasconfeccionar)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Totalprendasconfeccionar)
			Else
				Totalprendasconfeccionar = MyBase.SetDecimalAsString(ColumnNames.Totalprendasconfeccionar, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal as text with the same rules as s_Valor.
    ''' </summary>
    Public Overridable Property s_Totaltelaliquidada As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Totaltelaliquidada) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Totaltelaliquidada)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Totaltelaliquidada)
			Else
				Totaltelaliquidada = MyBase.SetDecimalAsString(ColumnNames.Totaltelaliquidada, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Text view of Campana; null and empty text are treated as the same value in both directions.
    ''' </summary>
    Public Overridable Property s_Campana As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Campana) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Campana)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Campana)
			Else
				Campana = MyBase.SetStringAsString(ColumnNames.Campana, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_Ordencompra As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Ordencompra) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Ordencompra)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Ordencompra)
			Else
				Ordencompra = MyBase.SetStringAsString(ColumnNames.Ordencompra, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_Ordencomproducciontextil As String
        Get
			If MyBase.IsColumnNull(ColumnNames.Ordencomproducciontextil) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Ordencomproducciontextil)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Ordencomproducciontextil)
			Else
				Ordencomproducciontextil = MyBase.SetStringAsString(ColumnNames.Ordencomproducciontextil, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Like the other string columns, T1codigo to T6codigo treat empty text as null on write and
    ''' null as empty text on read.
    ''' </summary>
    Public Overridable Property s_T1codigo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T1codigo) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.T1codigo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T1codigo)
			Else
				T1codigo = MyBase.SetStringAsString(ColumnNames.T1codigo, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_T2codigo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T2codigo) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.T2codigo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T2codigo)
			Else
				T2codigo = MyBase.SetStringAsString(ColumnNames.T2codigo, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_T3codigo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T3codigo) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.T3codigo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T3codigo)
			Else
				T3codigo = MyBase.SetStringAsString(ColumnNames.T3codigo, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_T4codigo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T4codigo) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.T4codigo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T4codigo)
			Else
				T4codigo = MyBase.SetStringAsString(ColumnNames.T4codigo, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_T5codigo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T5codigo) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.T5codigo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T5codigo)
			Else
				T5codigo = MyBase.SetStringAsString(ColumnNames.T5codigo, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_T6codigo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T6codigo) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.T6codigo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T6codigo)
			Else
				T6codigo = MyBase.SetStringAsString(ColumnNames.T6codigo, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal slot as text; clearing the text nulls the column rather than setting it to zero.
    ''' </summary>
    Public Overridable Property s_T1consumo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T1consumo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.T1consumo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T1consumo)
			Else
				T1consumo = MyBase.SetDecimalAsString(ColumnNames.T1consumo, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_T2consumo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T2consumo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.T2consumo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T2consumo)
			Else
				T2consumo = MyBase.SetDecimalAsString(ColumnNames.T2consumo, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_T3consumo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T3consumo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.T3consumo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T3consumo)
			Else
				T3consumo = MyBase.SetDecimalAsString(ColumnNames.T3consumo, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_T4consumo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T4consumo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.T4consumo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T4consumo)
			Else
				T4consumo = MyBase.SetDecimalAsString(ColumnNames.T4consumo, Value)
			End If
        End Set
    End Property

    Public Overridable Property s_T5consumo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T5consumo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.T5consumo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T5consumo)
			Else
				T5consumo = MyBase.SetDecimalAsString(ColumnNames.T5consumo, Value)
			End If
        End Set
    End Property

    ''' <summary>
    ''' Last of the s_ properties; StringPropertyNames has one constant for each of them, s_Numero
    ''' through s_T6consumo.
    ''' </summary>
    Public Overridable Property s_T6consumo As String
        Get
			If MyBase.IsColumnNull(ColumnNames.T6consumo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.T6consumo)
			End If
        End Get
        Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.T6consumo)
			Else
				T6consumo = MyBase.SetDecimalAsString(ColumnNames.T6consumo, Value)
			End If
        End Set
    End Property

#End Region

#Region "Where Clause"
    ''' <summary>
    ''' Collects equality filters for dynamic queries on the entity it was given. Each column
    ''' property returns a WhereParameter that is created and registered with the entity's Query on
    ''' first read and then cached, so reading Where.Numero twice yields the same object and one
    ''' condition. To get a second condition on the same column, such as two conditions on Fecha,
    ''' use TearOff.Fecha, because every TearOff read creates and registers another parameter.
    ''' </summary>
    Public Class WhereClause

        ''' <summary>
        ''' The entity is kept so that parameters can be registered on entity.Query; it is typed as
        ''' BusinessEntity, so the clause uses only members available on that type.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

		''' <summary>
		''' Created on first use and reused afterwards; the tear-off object holds no parameters of
		''' its own, only a reference back to this clause.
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
		''' Uncached counterpart of the column properties: each property read builds a new
		''' WhereParameter from the column name, a fresh SqlParameter and the Equal operand, and
		''' registers it with the query at once.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Equal is the operand set here, and the SqlParameter comes fresh from the
					' factory, so no two where entries share a parameter object.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, _Liquidacionordenesprodt1_2000.Parameters.Numero, WhereParameter.Operand.Equal)
					' Registration happens inside a property getter, so merely reading the
					' property, even from a debugger watch, adds a condition to the query.
					Me._clause._entity.Query.AddWhereParemeter(where)
					' The same instance that was registered on the query is returned to the
					' caller.
					Return where
				End Get
			End Property

			Public ReadOnly Property Tipoorden() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Tipoorden, _Liquidacionordenesprodt1_2000.Parameters.Tipoorden, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, _Liquidacionordenesprodt1_2000.Parameters.Nit, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Mes() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, _Liquidacionordenesprodt1_2000.Parameters.Mes, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, _Liquidacionordenesprodt1_2000.Parameters.FECHACREACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, _Liquidacionordenesprodt1_2000.Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fechaentrega() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fechaentrega, _Liquidacionordenesprodt1_2000.Parameters.Fechaentrega, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Referencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Referencia, _Liquidacionordenesprodt1_2000.Parameters.Referencia, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BODEGALIQUIDAR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGALIQUIDAR, _Liquidacionordenesprodt1_2000.Parameters.BODEGALIQUIDAR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, _Liquidacionordenesprodt1_2000.Parameters.BODEGA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Anulado, _Liquidacionordenesprodt1_2000.Parameters.Anulado, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Espera() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, _Liquidacionordenesprodt1_2000.Parameters.Espera, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, _Liquidacionordenesprodt1_2000.Parameters.Valor, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, _Liquidacionordenesprodt1_2000.Parameters.CLAVEUSUARIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, _Liquidacionordenesprodt1_2000.Parameters.OBSERVACIONES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SITIOENT() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SITIOENT, _Liquidacionordenesprodt1_2000.Parameters.SITIOENT, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ZONA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, _Liquidacionordenesprodt1_2000.Parameters.ZONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumoliquidar() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consumoliquidar, _Liquidacionordenesprodt1_2000.Parameters.Consumoliquidar, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Totalprendasconfeccionar() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Totalprendasconfeccionar, _Liquidacionordenesprodt1_2000.Parameters.Totalprendasconfeccionar, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Totaltelaliquidada() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Totaltelaliquidada, _Liquidacionordenesprodt1_2000.Parameters.Totaltelaliquidada, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Campana() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Campana, _Liquidacionordenesprodt1_2000.Parameters.Campana, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ordencompra() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ordencompra, _Liquidacionordenesprodt1_2000.Parameters.Ordencompra, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ordencomproducciontextil() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Ordencomproducciontextil, _Liquidacionordenesprodt1_2000.Parameters.Ordencomproducciontextil, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T1codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T1codigo, _Liquidacionordenesprodt1_2000.Parameters.T1codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T2codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T2codigo, _Liquidacionordenesprodt1_2000.Parameters.T2codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T3codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T3codigo, _Liquidacionordenesprodt1_2000.Parameters.T3codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T4codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T4codigo, _Liquidacionordenesprodt1_2000.Parameters.T4codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T5codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T5codigo, _Liquidacionordenesprodt1_2000.Parameters.T5codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T6codigo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T6codigo, _Liquidacionordenesprodt1_2000.Parameters.T6codigo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T1consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T1consumo, _Liquidacionordenesprodt1_2000.Parameters.T1consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T2consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T2consumo, _Liquidacionordenesprodt1_2000.Parameters.T2consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T3consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T3consumo, _Liquidacionordenesprodt1_2000.Parameters.T3consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T4consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T4consumo, _Liquidacionordenesprodt1_2000.Parameters.T4consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T5consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T5consumo, _Liquidacionordenesprodt1_2000.Parameters.T5consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T6consumo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.T6consumo, _Liquidacionordenesprodt1_2000.Parameters.T6consumo, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Reference back to the owning clause, used to reach its entity and that entity's
			''' Query.
			''' </summary>
			Private _clause As WhereClause
		End Class
#End Region

		''' <summary>
		''' Cached column filter: the first read goes through TearOff.Numero, which registers it,
		''' and later reads return the cached parameter without registering again. Reading
		''' Where.Numero twice adds one condition, while reading TearOff.Numero twice adds two.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter
			Get
				' Nothing here means either no read yet or a WhereClauseReset since the last read;
				' either way the next read registers a new parameter.
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Tipoorden() As WhereParameter
			Get
				If _Tipoorden_W Is Nothing Then
					_Tipoorden_W = TearOff.Tipoorden
				End If
				Return _Tipoorden_W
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

		Public ReadOnly Property Mes() As WhereParameter
			Get
				If _Mes_W Is Nothing Then
					_Mes_W = TearOff.Mes
				End If
				Return _Mes_W
			End Get
		End Property

		''' <summary>
		''' Dates use the same cache: the first read registers one Equal condition on FECHACREACION.
		''' </summary>
		Public ReadOnly Property FECHACREACION() As WhereParameter
			Get
				If _FECHACREACION_W Is Nothing Then
					_FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return _FECHACREACION_W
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

		Public ReadOnly Property Fechaentrega() As WhereParameter
			Get
				If _Fechaentrega_W Is Nothing Then
					_Fechaentrega_W = TearOff.Fechaentrega
				End If
				Return _Fechaentrega_W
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

		Public ReadOnly Property BODEGALIQUIDAR() As WhereParameter
			Get
				If _BODEGALIQUIDAR_W Is Nothing Then
					_BODEGALIQUIDAR_W = TearOff.BODEGALIQUIDAR
				End If
				Return _BODEGALIQUIDAR_W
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

		''' <summary>
		''' Integer column filter, cached like the others; reading it adds the condition even if no
		''' value is assigned to it afterwards.
		''' </summary>
		Public ReadOnly Property Anulado() As WhereParameter
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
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

		''' <summary>
		''' Decimal column filter, registered on first read and cached until reset.
		''' </summary>
		Public ReadOnly Property Valor() As WhereParameter
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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

		Public ReadOnly Property OBSERVACIONES() As WhereParameter
			Get
				If _OBSERVACIONES_W Is Nothing Then
					_OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return _OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property SITIOENT() As WhereParameter
			Get
				If _SITIOENT_W Is Nothing Then
					_SITIOENT_W = TearOff.SITIOENT
				End If
				Return _SITIOENT_W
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

		Public ReadOnly Property Consumoliquidar() As WhereParameter
			Get
				If _Consumoliquidar_W Is Nothing Then
					_Consumoliquidar_W = TearOff.Consumoliquidar
				End If
				Return _Consumoliquidar_W
			End Get
		End Property

		Public ReadOnly Property Totalprendasconfeccionar() As WhereParameter
			Get
				If _Totalprendasconfeccionar_W Is Nothing Then
					_Totalprendasconfeccionar_W = TearOff.Totalprendasconfeccionar
				End If
				Return _Totalprendasconfeccionar_W
			End Get
		End Property

		Public ReadOnly Property Totaltelaliquidada() As WhereParameter
			Get
				If _Totaltelaliquidada_W Is Nothing Then
					_Totaltelaliquidada_W = TearOff.Totaltelaliquidada
				End If
				Return _Totaltelaliquidada_W
			End Get
		End Property

		Public ReadOnly Property Campana() As WhereParameter
			Get
				If _Campana_W Is Nothing Then
					_Campana_W = TearOff.Campana
				End If
				Return _Campana_W
			End Get
		End Property

		Public ReadOnly Property Ordencompra() As WhereParameter
			Get
				If _Ordencompra_W Is Nothing Then
					_Ordencompra_W = TearOff.Ordencompra
				End If
				Return _Ordencompra_W
			End Get
		End Property

		Public ReadOnly Property Ordencomproducciontextil() As WhereParameter
			Get
				If _Ordencomproducciontextil_W Is Nothing Then
					_Ordencomproducciontextil_W = TearOff.Ordencomproducciontextil
				End If
				Return _Ordencomproducciontextil_W
			End Get
		End Property

		''' <summary>
		''' First of the six text-slot filters; each of T1codigo to T6codigo has its own cache
		''' field, so filtering on one slot does not touch the others.
		''' </summary>
		Public ReadOnly Property T1codigo() As WhereParameter
			Get
				If _T1codigo_W Is Nothing Then
					_T1codigo_W = TearOff.T1codigo
				End If
				Return _T1codigo_W
			End Get
		End Property

		Public ReadOnly Property T2codigo() As WhereParameter
			Get
				If _T2codigo_W Is Nothing Then
					_T2codigo_W = TearOff.T2codigo
				End If
				Return _T2codigo_W
			End Get
		End Property

		Public ReadOnly Property T3codigo() As WhereParameter
			Get
				If _T3codigo_W Is Nothing Then
					_T3codigo_W = TearOff.T3codigo
				End If
				Return _T3codigo_W
			End Get
		End Property

		Public ReadOnly Property T4codigo() As WhereParameter
			Get
				If _T4codigo_W Is Nothing Then
					_T4codigo_W = TearOff.T4codigo
				End If
				Return _T4codigo_W
			End Get
		End Property

		Public ReadOnly Property T5codigo() As WhereParameter
			Get
				If _T5codigo_W Is Nothing Then
					_T5codigo_W = TearOff.T5codigo
				End If
				Return _T5codigo_W
			End Get
		End Property

		Public ReadOnly Property T6codigo() As WhereParameter
			Get
				If _T6codigo_W Is Nothing Then
					_T6codigo_W = TearOff.T6codigo
				End If
				Return _T6codigo_W
			End Get
		End Property

		Public ReadOnly Property T1consumo() As WhereParameter
			Get
				If _T1consumo_W Is Nothing Then
					_T1consumo_W = TearOff.T1consumo
				End If
				Return _T1consumo_W
			End Get
		End Property

		Public ReadOnly Property T2consumo() As WhereParameter
			Get
				If _T2consumo_W Is Nothing Then
					_T2consumo_W = TearOff.T2consumo
				End If
				Return _T2consumo_W
			End Get
		End Property

		Public ReadOnly Property T3consumo() As WhereParameter
			Get
				If _T3consumo_W Is Nothing Then
					_T3consumo_W = TearOff.T3consumo
				End If
				Return _T3consumo_W
			End Get
		End Property

		Public ReadOnly Property T4consumo() As WhereParameter
			Get
				If _T4consumo_W Is Nothing Then
					_T4consumo_W = TearOff.T4consumo
				End If
				Return _T4consumo_W
			End Get
		End Property

		Public ReadOnly Property T5consumo() As WhereParameter
			Get
				If _T5consumo_W Is Nothing Then
					_T5consumo_W = TearOff.T5consumo
				End If
				Return _T5consumo_W
			End Get
		End Property

		''' <summary>
		''' Last cached filter; together with the 34 above it covers every column in ColumnNames.
		''' </summary>
		Public ReadOnly Property T6consumo() As WhereParameter
			Get
				If _T6consumo_W Is Nothing Then
					_T6consumo_W = TearOff.T6consumo
				End If
				Return _T6consumo_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column; it is Nothing until the matching property is first read, and
		''' again after WhereClauseReset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Tipoorden_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Fechaentrega_W As WhereParameter = Nothing
		Private _Referencia_W As WhereParameter = Nothing
		Private _BODEGALIQUIDAR_W As WhereParameter = Nothing
		Private _BODEGA_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _OBSERVACIONES_W As WhereParameter = Nothing
		Private _SITIOENT_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _Consumoliquidar_W As WhereParameter = Nothing
		Private _Totalprendasconfeccionar_W As WhereParameter = Nothing
		Private _Totaltelaliquidada_W As WhereParameter = Nothing
		Private _Campana_W As WhereParameter = Nothing
		Private _Ordencompra_W As WhereParameter = Nothing
		Private _Ordencomproducciontextil_W As WhereParameter = Nothing
		Private _T1codigo_W As WhereParameter = Nothing
		Private _T2codigo_W As WhereParameter = Nothing
		Private _T3codigo_W As WhereParameter = Nothing
		Private _T4codigo_W As WhereParameter = Nothing
		Private _T5codigo_W As WhereParameter = Nothing
		Private _T6codigo_W As WhereParameter = Nothing
		Private _T1consumo_W As WhereParameter = Nothing
		Private _T2consumo_W As WhereParameter = Nothing
		Private _T3consumo_W As WhereParameter = Nothing
		Private _T4consumo_W As WhereParameter = Nothing
		Private _T5consumo_W As WhereParameter = Nothing
		Private _T6consumo_W As WhereParameter = Nothing

		''' <summary>
		''' Clears the cached filters and the query's where parameters together. Both steps are
		''' needed: clearing only the fields would leave the old conditions on the query, and
		''' flushing only the query would leave these fields holding parameters the query no longer
		''' has, so the next Where.Numero would register nothing.
		''' </summary>
		Public Sub WhereClauseReset()

			_Numero_W = Nothing
			_Tipoorden_W = Nothing
			_Nit_W = Nothing
			_Mes_W = Nothing
			_FECHACREACION_W = Nothing
			_Fecha_W = Nothing
			_Fechaentrega_W = Nothing
			_Referencia_W = Nothing
			_BODEGALIQUIDAR_W = Nothing
			_BODEGA_W = Nothing
			_Anulado_W = Nothing
			_Espera_W = Nothing
			_Valor_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_OBSERVACIONES_W = Nothing
			_SITIOENT_W = Nothing
			_ZONA_W = Nothing
			_Consumoliquidar_W = Nothing
			_Totalprendasconfeccionar_W = Nothing
			_Totaltelaliquidada_W = Nothing
			_Campana_W = Nothing
			_Ordencompra_W = Nothing
			_Ordencomproducciontextil_W = Nothing
			_T1codigo_W = Nothing
			_T2codigo_W = Nothing
			_T3codigo_W = Nothing
			_T4codigo_W = Nothing
			_T5codigo_W = Nothing
			_T6codigo_W = Nothing
			_T1consumo_W = Nothing
			_T2consumo_W = Nothing
			_T3consumo_W = Nothing
			_T4consumo_W = Nothing
			_T5consumo_W = Nothing
			_T6consumo_W = Nothing
			' Runs after the fields are cleared; parameters made through TearOff are not tracked
			' by this class, so this flush call is the only part of the reset that reaches them.
			Me._entity.Query.FlushWhereParameters()

		End Sub

		''' <summary>
		''' The entity whose Query receives every registered where parameter.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' Lazily created tear-off helper, shared by all the cached column properties of this
		''' clause.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
    End Class ' WhereClause

    ''' <summary>
    ''' Built on the first read and kept until FlushData sets it back to Nothing, so filters
    ''' accumulate across reads until then.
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
    ''' Cleared by FlushData; the next read of Where then creates a clause with empty caches.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
#End Region

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirror of WhereClause for aggregate entries. Column properties create an AggregateParameter
    ''' from the column name and a fresh SqlParameter, register it with AddAggregateParameter on the
    ''' entity's Query, and cache it. TearOff reads register a new one every time, which allows more
    ''' than one aggregate on the same column.
    ''' </summary>
    Public Class AggregateClause

        ''' <summary>
        ''' Keeps the entity so that aggregate parameters can be registered on its Query.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

		''' <summary>
		''' Created once per clause and reused; it only carries a reference back to this clause.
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
		''' Uncached aggregate builders: each property read creates and registers a new
		''' AggregateParameter for its column.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Numero() As AggregateParameter
				Get
					' Unlike the where builders, no operand is passed here; only the column name
					' and a fresh SqlParameter go into the AggregateParameter.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, _Liquidacionordenesprodt1_2000.Parameters.Numero)
					' As with the where builders, just reading the property registers the entry on
					' the query.
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Tipoorden() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Tipoorden, _Liquidacionordenesprodt1_2000.Parameters.Tipoorden)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Nit() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nit, _Liquidacionordenesprodt1_2000.Parameters.Nit)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Mes() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mes, _Liquidacionordenesprodt1_2000.Parameters.Mes)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHACREACION() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHACREACION, _Liquidacionordenesprodt1_2000.Parameters.FECHACREACION)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fecha() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fecha, _Liquidacionordenesprodt1_2000.Parameters.Fecha)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fechaentrega() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Fechaentrega, _Liquidacionordenesprodt1_2000.Parameters.Fechaentrega)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Referencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Referencia, _Liquidacionordenesprodt1_2000.Parameters.Referencia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BODEGALIQUIDAR() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGALIQUIDAR, _Liquidacionordenesprodt1_2000.Parameters.BODEGALIQUIDAR)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BODEGA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, _Liquidacionordenesprodt1_2000.Parameters.BODEGA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Anulado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anulado, _Liquidacionordenesprodt1_2000.Parameters.Anulado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Espera() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, _Liquidacionordenesprodt1_2000.Parameters.Espera)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, _Liquidacionordenesprodt1_2000.Parameters.Valor)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CLAVEUSUARIO, _Liquidacionordenesprodt1_2000.Parameters.CLAVEUSUARIO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property OBSERVACIONES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONES, _Liquidacionordenesprodt1_2000.Parameters.OBSERVACIONES)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SITIOENT() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SITIOENT, _Liquidacionordenesprodt1_2000.Parameters.SITIOENT)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ZONA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ZONA, _Liquidacionordenesprodt1_2000.Parameters.ZONA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Consumoliquidar() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consumoliquidar, _Liquidacionordenesprodt1_2000.Parameters.Consumoliquidar)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Totalprendasconfeccionar() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Totalprendasconfeccionar, _Liquidacionordenesprodt1_2000.Parameters.Totalprendasconfeccionar)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Totaltelaliquidada() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Totaltelaliquidada, _Liquidacionordenesprodt1_2000.Parameters.Totaltelaliquidada)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Campana() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Campana, _Liquidacionordenesprodt1_2000.Parameters.Campana)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ordencompra() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ordencompra, _Liquidacionordenesprodt1_2000.Parameters.Ordencompra)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Ordencomproducciontextil() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ordencomproducciontextil, _Liquidacionordenesprodt1_2000.Parameters.Ordencomproducciontextil)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T1codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T1codigo, _Liquidacionordenesprodt1_2000.Parameters.T1codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T2codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T2codigo, _Liquidacionordenesprodt1_2000.Parameters.T2codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T3codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T3codigo, _Liquidacionordenesprodt1_2000.Parameters.T3codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T4codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T4codigo, _Liquidacionordenesprodt1_2000.Parameters.T4codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T5codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T5codigo, _Liquidacionordenesprodt1_2000.Parameters.T5codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T6codigo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T6codigo, _Liquidacionordenesprodt1_2000.Parameters.T6codigo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T1consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T1consumo, _Liquidacionordenesprodt1_2000.Parameters.T1consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T2consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T2consumo, _Liquidacionordenesprodt1_2000.Parameters.T2consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T3consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T3consumo, _Liquidacionordenesprodt1_2000.Parameters.T3consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T4consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T4consumo, _Liquidacionordenesprodt1_2000.Parameters.T4consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T5consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T5consumo, _Liquidacionordenesprodt1_2000.Parameters.T5consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property T6consumo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.T6consumo, _Liquidacionordenesprodt1_2000.Parameters.T6consumo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Reference back to the owning aggregate clause, used to reach its entity's Query.
			''' </summary>
			Private _clause As AggregateClause
		End Class
#End Region

		''' <summary>
		''' Cached aggregate entry: registered through TearOff on first read, then returned as it
		''' is. Reading Aggregate.Numero twice adds one entry, and reading TearOff.Numero twice adds
		''' two.
		''' </summary>
		Public ReadOnly Property Numero() As AggregateParameter
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Tipoorden() As AggregateParameter
			Get
				If _Tipoorden_W Is Nothing Then
					_Tipoorden_W = TearOff.Tipoorden
				End If
				Return _Tipoorden_W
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

		Public ReadOnly Property Mes() As AggregateParameter
			Get
				If _Mes_W Is Nothing Then
					_Mes_W = TearOff.Mes
				End If
				Return _Mes_W
			End Get
		End Property

		''' <summary>
		''' Date column aggregate, cached like the others.
		''' </summary>
		Public ReadOnly Property FECHACREACION() As AggregateParameter
			Get
				If _FECHACREACION_W Is Nothing Then
					_FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return _FECHACREACION_W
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

		Public ReadOnly Property Fechaentrega() As AggregateParameter
			Get
				If _Fechaentrega_W Is Nothing Then
					_Fechaentrega_W = TearOff.Fechaentrega
				End If
				Return _Fechaentrega_W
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

		Public ReadOnly Property BODEGALIQUIDAR() As AggregateParameter
			Get
				If _BODEGALIQUIDAR_W Is Nothing Then
					_BODEGALIQUIDAR_W = TearOff.BODEGALIQUIDAR
				End If
				Return _BODEGALIQUIDAR_W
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

		Public ReadOnly Property Anulado() As AggregateParameter
			Get
				If _Anulado_W Is Nothing Then
					_Anulado_W = TearOff.Anulado
				End If
				Return _Anulado_W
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

		''' <summary>
		''' Decimal column aggregate, registered on first read.
		''' </summary>
		Public ReadOnly Property Valor() As AggregateParameter
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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

		Public ReadOnly Property OBSERVACIONES() As AggregateParameter
			Get
				If _OBSERVACIONES_W Is Nothing Then
					_OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return _OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property SITIOENT() As AggregateParameter
			Get
				If _SITIOENT_W Is Nothing Then
					_SITIOENT_W = TearOff.SITIOENT
				End If
				Return _SITIOENT_W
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

		Public ReadOnly Property Consumoliquidar() As AggregateParameter
			Get
				If _Consumoliquidar_W Is Nothing Then
					_Consumoliquidar_W = TearOff.Consumoliquidar
				End If
				Return _Consumoliquidar_W
			End Get
		End Property

		Public ReadOnly Property Totalprendasconfeccionar() As AggregateParameter
			Get
				If _Totalprendasconfeccionar_W Is Nothing Then
					_Totalprendasconfeccionar_W = TearOff.Totalprendasconfeccionar
				End If
				Return _Totalprendasconfeccionar_W
			End Get
		End Property

		Public ReadOnly Property Totaltelaliquidada() As AggregateParameter
			Get
				If _Totaltelaliquidada_W Is Nothing Then
					_Totaltelaliquidada_W = TearOff.Totaltelaliquidada
				End If
				Return _Totaltelaliquidada_W
			End Get
		End Property

		Public ReadOnly Property Campana() As AggregateParameter
			Get
				If _Campana_W Is Nothing Then
					_Campana_W = TearOff.Campana
				End If
				Return _Campana_W
			End Get
		End Property

		Public ReadOnly Property Ordencompra() As AggregateParameter
			Get
				If _Ordencompra_W Is Nothing Then
					_Ordencompra_W = TearOff.Ordencompra
				End If
				Return _Ordencompra_W
			End Get
		End Property

		Public ReadOnly Property Ordencomproducciontextil() As AggregateParameter
			Get
				If _Ordencomproducciontextil_W Is Nothing Then
					_Ordencomproducciontextil_W = TearOff.Ordencomproducciontextil
				End If
				Return _Ordencomproducciontextil_W
			End Get
		End Property

		Public ReadOnly Property T1codigo() As AggregateParameter
			Get
				If _T1codigo_W Is Nothing Then
					_T1codigo_W = TearOff.T1codigo
				End If
				Return _T1codigo_W
			End Get
		End Property

		Public ReadOnly Property T2codigo() As AggregateParameter
			Get
				If _T2codigo_W Is Nothing Then
					_T2codigo_W = TearOff.T2codigo
				End If
				Return _T2codigo_W
			End Get
		End Property

		Public ReadOnly Property T3codigo() As AggregateParameter
			Get
				If _T3codigo_W Is Nothing Then
					_T3codigo_W = TearOff.T3codigo
				End If
				Return _T3codigo_W
			End Get
		End Property

		Public ReadOnly Property T4codigo() As AggregateParameter
			Get
				If _T4codigo_W Is Nothing Then
					_T4codigo_W = TearOff.T4codigo
				End If
				Return _T4codigo_W
			End Get
		End Property

		Public ReadOnly Property T5codigo() As AggregateParameter
			Get
				If _T5codigo_W Is Nothing Then
					_T5codigo_W = TearOff.T5codigo
				End If
				Return _T5codigo_W
			End Get
		End Property

		Public ReadOnly Property T6codigo() As AggregateParameter
			Get
				If _T6codigo_W Is Nothing Then
					_T6codigo_W = TearOff.T6codigo
				End If
				Return _T6codigo_W
			End Get
		End Property

		''' <summary>
		''' First of the six decimal-slot aggregates, each cached in its own field.
		''' </summary>
		Public ReadOnly Property T1consumo() As AggregateParameter
			Get
				If _T1consumo_W Is Nothing Then
					_T1consumo_W = TearOff.T1consumo
				End If
				Return _T1consumo_W
			End Get
		End Property

		Public ReadOnly Property T2consumo() As AggregateParameter
			Get
				If _T2consumo_W Is Nothing Then
					_T2consumo_W = TearOff.T2consumo
				End If
				Return _T2consumo_W
			End Get
		End Property

		Public ReadOnly Property T3consumo() As AggregateParameter
			Get
				If _T3consumo_W Is Nothing Then
					_T3consumo_W = TearOff.T3consumo
				End If
				Return _T3consumo_W
			End Get
		End Property

		Public ReadOnly Property T4consumo() As AggregateParameter
			Get
				If _T4consumo_W Is Nothing Then
					_T4consumo_W = TearOff.T4consumo
				End If
				Return _T4consumo_W
			End Get
		End Property

		Public ReadOnly Property T5consumo() As AggregateParameter
			Get
				If _T5consumo_W Is Nothing Then
					_T5consumo_W = TearOff.T5consumo
				End If
				Return _T5consumo_W
			End Get
		End Property

		''' <summary>
		''' Last cached aggregate, covering the final column in the list.
		''' </summary>
		Public ReadOnly Property T6consumo() As AggregateParameter
			Get
				If _T6consumo_W Is Nothing Then
					_T6consumo_W = TearOff.T6consumo
				End If
				Return _T6consumo_W
			End Get
		End Property

		''' <summary>
		''' Aggregate cache slots, one per column; they are separate from the where-clause fields of
		''' the same names because each nested class declares its own.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Tipoorden_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Fechaentrega_W As AggregateParameter = Nothing
		Private _Referencia_W As AggregateParameter = Nothing
		Private _BODEGALIQUIDAR_W As AggregateParameter = Nothing
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _OBSERVACIONES_W As AggregateParameter = Nothing
		Private _SITIOENT_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _Consumoliquidar_W As AggregateParameter = Nothing
		Private _Totalprendasconfeccionar_W As AggregateParameter = Nothing
		Private _Totaltelaliquidada_W As AggregateParameter = Nothing
		Private _Campana_W As AggregateParameter = Nothing
		Private _Ordencompra_W As AggregateParameter = Nothing
		Private _Ordencomproducciontextil_W As AggregateParameter = Nothing
		Private _T1codigo_W As AggregateParameter = Nothing
		Private _T2codigo_W As AggregateParameter = Nothing
		Private _T3codigo_W As AggregateParameter = Nothing
		Private _T4codigo_W As AggregateParameter = Nothing
		Private _T5codigo_W As AggregateParameter = Nothing
		Private _T6codigo_W As AggregateParameter = Nothing
		Private _T1consumo_W As AggregateParameter = Nothing
		Private _T2consumo_W As AggregateParameter = Nothing
		Private _T3consumo_W As AggregateParameter = Nothing
		Private _T4consumo_W As AggregateParameter = Nothing
		Private _T5consumo_W As AggregateParameter = Nothing
		Private _T6consumo_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears every cached aggregate and the query's aggregate parameters together, for the
		''' same reason as WhereClauseReset: either step alone would leave the cache and the query
		''' disagreeing.
		''' </summary>
		Public Sub AggregateClauseReset()

			_Numero_W = Nothing
			_Tipoorden_W = Nothing
			_Nit_W = Nothing
			_Mes_W = Nothing
			_FECHACREACION_W = Nothing
			_Fecha_W = Nothing
			_Fechaentrega_W = Nothing
			_Referencia_W = Nothing
			_BODEGALIQUIDAR_W = Nothing
			_BODEGA_W = Nothing
			_Anulado_W = Nothing
			_Espera_W = Nothing
			_Valor_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_OBSERVACIONES_W = Nothing
			_SITIOENT_W = Nothing
			_ZONA_W = Nothing
			_Consumoliquidar_W = Nothing
			_Totalprendasconfeccionar_W = Nothing
			_Totaltelaliquidada_W = Nothing
			_Campana_W = Nothing
			_Ordencompra_W = Nothing
			_Ordencomproducciontextil_W = Nothing
			_T1codigo_W = Nothing
			_T2codigo_W = Nothing
			_T3codigo_W = Nothing
			_T4codigo_W = Nothing
			_T5codigo_W = Nothing
			_T6codigo_W = Nothing
			_T1consumo_W = Nothing
			_T2consumo_W = Nothing
			_T3consumo_W = Nothing
			_T4consumo_W = Nothing
			_T5consumo_W = Nothing
			_T6consumo_W = Nothing
			' Runs after the fields are cleared, so entries made through TearOff are dropped from
			' the query as well, even though this class never cached them.
			Me._entity.Query.FlushAggregateParameters()

		End Sub

		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class ' AggregateClause

    ''' <summary>
    ''' Lazily built like Where and dropped by FlushData.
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
	''' Builds the insert command for the Insert procedure, binding all 35 columns through
	''' CreateParameters. No connection is set here; the command only names the procedure and states
	''' where each parameter takes its value from in a row.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_Liquidacionordenesprodt1_2000Insert]"

		' Insert and update share one parameter list, so both procedures must accept the same 35 @
		' names.
		CreateParameters(cmd)

		Return cmd

	End Function

	''' <summary>
	''' Same shape as the insert command, but aimed at the Update procedure. Every column is sent,
	''' so which columns the procedure changes, and how it finds the row, is decided in the
	''' procedure.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_Liquidacionordenesprodt1_2000Update]"

		' Calls the same CreateParameters as GetInsertCommand; a column added there is sent to
		' both procedures at once.
		CreateParameters(cmd)

		Return cmd

	End Function

	''' <summary>
	''' Delete command with one parameter, Numero, bound to the row's numero column; the other 34
	''' columns are not sent.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" & Me.SchemaStoredProcedure & "proc_Liquidacionordenesprodt1_2000Delete]"

		Dim p As SqlParameter
		' Parameters.Numero returns a new SqlParameter, so adding it to this command cannot clash
		' with the instance held by another command.
		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		Return cmd

	End Function

	''' <summary>
	''' Adds one input parameter per column, in the same order as the other lists. SourceColumn
	''' names the DataRow column that an ADO.NET data adapter reads the value from, and
	''' SourceVersion picks which version of the row it uses. A column added to the table needs a
	''' line here too, or insert and update will not write it.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)

		Dim p As SqlParameter
		' Parameters.Add returns the same parameter object it was given, which is why p can be
		' configured after it has been added.
		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' Current rather than Original: for an edited row, the edited value is the one sent.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Tipoorden)
		p.SourceColumn = ColumnNames.Tipoorden
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		' Date columns bind the same way as the text columns; the DateTime type comes from the
		' factory parameter.
		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Fechaentrega)
		p.SourceColumn = ColumnNames.Fechaentrega
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.BODEGALIQUIDAR)
		p.SourceColumn = ColumnNames.BODEGALIQUIDAR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		' Integer column, bound like the others; its SqlDbType.Int comes from the factory.
		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		' Decimal column; the parameter carries no precision or scale of its own, only the type
		' set in the factory.
		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.SITIOENT)
		p.SourceColumn = ColumnNames.SITIOENT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Consumoliquidar)
		p.SourceColumn = ColumnNames.Consumoliquidar
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Totalprendasconfeccionar)
		p.SourceColumn = ColumnNames.Totalprendasconfeccionar
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Totaltelaliquidada)
		p.SourceColumn = ColumnNames.Totaltelaliquidada
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Campana)
		p.SourceColumn = ColumnNames.Campana
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Ordencompra)
		p.SourceColumn = ColumnNames.Ordencompra
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.Ordencomproducciontextil)
		p.SourceColumn = ColumnNames.Ordencomproducciontextil
		p.SourceVersion = DataRowVersion.Current

		' The six text slots are bound one after another, T1codigo to T6codigo, followed by their
		' six decimal partners.
		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T1codigo)
		p.SourceColumn = ColumnNames.T1codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T2codigo)
		p.SourceColumn = ColumnNames.T2codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T3codigo)
		p.SourceColumn = ColumnNames.T3codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T4codigo)
		p.SourceColumn = ColumnNames.T4codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T5codigo)
		p.SourceColumn = ColumnNames.T5codigo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T6codigo)
		p.SourceColumn = ColumnNames.T6codigo
		p.SourceVersion = DataRowVersion.Current

		' Decimal slots start here, in the same digit order as the text slots above.
		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T1consumo)
		p.SourceColumn = ColumnNames.T1consumo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T2consumo)
		p.SourceColumn = ColumnNames.T2consumo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T3consumo)
		p.SourceColumn = ColumnNames.T3consumo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T4consumo)
		p.SourceColumn = ColumnNames.T4consumo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T5consumo)
		p.SourceColumn = ColumnNames.T5consumo
		p.SourceVersion = DataRowVersion.Current

		' Last of the 35 bindings; SQL Server rejects a call that passes a stored procedure a
		' parameter it does not declare, so this list and the procedures must agree.
		p = cmd.Parameters.Add(_Liquidacionordenesprodt1_2000.Parameters.T6consumo)
		p.SourceColumn = ColumnNames.T6consumo
		p.SourceVersion = DataRowVersion.Current

	End Sub

End Class ' _Liquidacionordenesprodt1_2000
