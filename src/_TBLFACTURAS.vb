Imports MyGeneration.dOOdads
Imports System.Data.SqlClient
Imports System.Collections.Specialized

''' <summary>
''' Base entity for the TBLFACTURAS table. It cannot be created directly, so a concrete subclass is
''' needed. Every column property is Overridable, so that subclass can add checks or conversions on
''' any column. Loads run through stored procedures or through the Where and Aggregate clauses.
''' Saves go through the insert, update and delete procedures named below.
''' </summary>
Public MustInherit Class _TBLFACTURAS
	Inherits SqlClientEntity

	''' <summary>
	''' Both the query source and the mapping name are the table name. A rename of the table has to
	''' change both.
	''' </summary>
	Public Sub New()
		' QuerySource is what the base reads when it builds dynamic queries from the Where and
		' Aggregate clauses, so it must name something the database can select from. It is set in
		' the constructor, so it is in place before any load or save can run on the entity.
		Me.QuerySource = "TBLFACTURAS"
		' MappingName gets the same text as QuerySource. A subclass constructor runs after this
		' one, so it can point QuerySource somewhere else, such as a view. MappingName then stays
		' on the table name unless the subclass changes it too.
		Me.MappingName = "TBLFACTURAS"
	End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds the filter for dynamic queries. Each column has two entry points. The cached property
    ''' on this class returns one shared condition per column. The matching property on TearOff adds
    ''' a fresh condition on every read.
    ''' </summary>
    Public Class WhereClause

		''' <summary>
		''' The entity passed in is the one whose Query receives every condition. The Where property
		''' passes Me, so a clause never serves another entity. The nested tear-off class reads this
		''' field through _clause._entity, which VB allows on a Private member of the containing
		''' class.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		''' <summary>
		''' Created once per WhereClause and then reused. It holds only a reference back to the
		''' clause, so sharing it is enough. Going through it bypasses the cache in the properties
		''' below.
		''' </summary>
		Public ReadOnly Property TearOff() As TearOffWhereParameter
			Get
				' The tear-off object is created on first use and then kept. It holds no
				' per-column state, so this one instance serves every cached property below and
				' every caller that reads TearOff directly.
				If _tearOff Is Nothing Then
					_tearOff = New TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "TearOff's"
		''' <summary>
		''' Holds only the owning clause. Every property here creates and registers a condition on
		''' read, and nothing is cached.
		''' </summary>
		Public class TearOffWhereParameter

			''' <summary>
			''' The clause reference is the only state a tear-off holds. It is what ties each new
			''' condition to the right entity's query.
			''' </summary>
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			''' <summary>
			''' Every read of this property builds a new WhereParameter and registers it with the
			''' entity's query at once. Merely reading it, even from a debugger watch, adds a
			''' condition on NUMERO. The returned object is the registered one, so changing its
			''' value or operator afterwards changes the condition already in the query. All
			''' properties of this class behave this way.
			''' </summary>
			Public ReadOnly Property NUMERO() As WhereParameter
				Get
					' Starts as an Equal test. A caller that needs another comparison changes it
					' on the returned object before the query runs.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
					' The condition goes to _clause._entity.Query, the same query object that the
					' cached properties and WhereClauseReset use. Conditions made here and through
					' the cached properties therefore sit in one list and are flushed together.
					' NUMERO's condition carries Parameters.NUMERO, the Char 12 declaration, so it
					' is typed like the key sent by LoadByPrimaryKey.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' The MES condition carries the VarChar 6 declaration. With Equal, SQL Server compares
			''' the whole text and ignores trailing spaces. A value therefore matches only rows
			''' whose MES is that same text. Matching on a leading part of the text needs another
			''' operator.
			''' </summary>
			Public ReadOnly Property MES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.MES, Parameters.MES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' ANULADO is compared as Int. Under SQL rules an Equal test never matches a null
			''' column. A filter for 0 therefore leaves out rows where ANULADO is null, and those
			''' rows need a different operator.
			''' </summary>
			Public ReadOnly Property ANULADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ANULADO, Parameters.ANULADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' FECHA is compared as a DateTime, time of day included. An Equal test against a date
			''' at midnight finds only rows stored at exactly midnight. Covering a whole day takes a
			''' changed operator, or a second bound taken through TearOff.
			''' </summary>
			Public ReadOnly Property FECHA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHA, Parameters.FECHA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' The NIT condition carries Parameters.NIT, declared VarChar 20. This is the same
			''' declaration the insert and update commands use for the column, so filter values and
			''' saved values are typed alike.
			''' </summary>
			Public ReadOnly Property NIT() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NIT, Parameters.NIT, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' VENCIMIENTO is compared as a DateTime with its time part, like FECHA. A row whose
			''' VENCIMIENTO is null fails any Equal or range comparison. A query for values before
			''' some date therefore also leaves out every row with no date.
			''' </summary>
			Public ReadOnly Property VENCIMIENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VENCIMIENTO, Parameters.VENCIMIENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' VENDEDOR is tested as VarChar 4. Text that differs only in trailing spaces compares
			''' equal in SQL Server, so "V1" and "V1 " select the same rows.
			''' </summary>
			Public ReadOnly Property VENDEDOR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VENDEDOR, Parameters.VENDEDOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' TERMINAL is tested as VarChar 3. The comparison is text, so "1" and "01" are
			''' different values for this condition even though they look numeric.
			''' </summary>
			Public ReadOnly Property TERMINAL() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TERMINAL, Parameters.TERMINAL, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' VALOR is compared as Decimal. Parameters.VALOR sets no precision or scale, so they
			''' come from the value given. Numeric equality still holds across scales: 1500 and
			''' 1500.00 match the same rows.
			''' </summary>
			Public ReadOnly Property VALOR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' DESCUENTO is compared as Decimal. An Equal 0 condition does not find rows whose
			''' DESCUENTO is null, because SQL comparisons with null are never true.
			''' </summary>
			Public ReadOnly Property DESCUENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' CODIGORETENCION is tested as VarChar 2, the narrowest text declaration in this class
			''' along with FORMAPAGO.
			''' </summary>
			Public ReadOnly Property CODIGORETENCION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGORETENCION, Parameters.CODIGORETENCION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' RETEFUENTE is compared as Decimal, with precision and scale taken from the value set
			''' on the returned condition.
			''' </summary>
			Public ReadOnly Property RETEFUENTE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RETEFUENTE, Parameters.RETEFUENTE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' ANTICIPOIVA is compared as Decimal. Nothing here links it to IVA or ANTICIPO, so
			''' each is filtered on its own.
			''' </summary>
			Public ReadOnly Property ANTICIPOIVA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ANTICIPOIVA, Parameters.ANTICIPOIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' IVA is compared as Decimal. It is a stored column, not a value computed from VALOR,
			''' so a filter on IVA reads exactly what was saved.
			''' </summary>
			Public ReadOnly Property IVA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.IVA, Parameters.IVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' BODEGA is tested as VarChar 3, the same width as TERMINAL and ZONA.
			''' </summary>
			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' ESPERA is compared as Int. A row whose ESPERA is null is not returned by an Equal
			''' test for any number.
			''' </summary>
			Public ReadOnly Property ESPERA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ESPERA, Parameters.ESPERA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' IMPRESO is compared as Int. The operator starts as Equal, so a test for any non-zero
			''' value needs the operator changed on the returned object before the load.
			''' </summary>
			Public ReadOnly Property IMPRESO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.IMPRESO, Parameters.IMPRESO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' RETENCIONICA is compared as Decimal, like the other withholding and tax columns in
			''' this class.
			''' </summary>
			Public ReadOnly Property RETENCIONICA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RETENCIONICA, Parameters.RETENCIONICA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' FECHACREACION is compared as a DateTime with its time part. Equal finds only the
			''' exact stored moment, so ranges are the usual use and need a second bound through
			''' TearOff.
			''' </summary>
			Public ReadOnly Property FECHACREACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHACREACION, Parameters.FECHACREACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' CLAVEUSUARIO is tested as VarChar 8, the same width the save commands declare for
			''' it.
			''' </summary>
			Public ReadOnly Property CLAVEUSUARIO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CLAVEUSUARIO, Parameters.CLAVEUSUARIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' TRASLADO_GM is compared as Int. Its name is used exactly as the column name,
			''' underscore included.
			''' </summary>
			Public ReadOnly Property TRASLADO_GM() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TRASLADO_GM, Parameters.TRASLADO_GM, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PEDIDO is tested as VarChar 12. It is the same width as NUMERO but VarChar, so none
			''' of the fixed-length Char handling that applies to the key applies here.
			''' </summary>
			Public ReadOnly Property PEDIDO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PEDIDO, Parameters.PEDIDO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' ORDENCOMPRA is tested as VarChar 30 with an Equal test on the whole text.
			''' </summary>
			Public ReadOnly Property ORDENCOMPRA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ORDENCOMPRA, Parameters.ORDENCOMPRA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' ICOTERM is tested as VarChar 20. The spelling is the column's own and must stay as
			''' written, since ColumnNames.ICOTERM is what the query names.
			''' </summary>
			Public ReadOnly Property ICOTERM() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ICOTERM, Parameters.ICOTERM, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PUERTOEMBARQUE is tested as VarChar 15, the same declaration as PUERTOLLEGADA.
			''' </summary>
			Public ReadOnly Property PUERTOEMBARQUE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PUERTOEMBARQUE, Parameters.PUERTOEMBARQUE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PUERTOLLEGADA is tested as VarChar 15. A condition on it is separate from any
			''' condition on PUERTOEMBARQUE and is combined with it in one query.
			''' </summary>
			Public ReadOnly Property PUERTOLLEGADA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PUERTOLLEGADA, Parameters.PUERTOLLEGADA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' OBSERVACIONES is free text of up to 98 characters. Equal matches only the full text,
			''' so a search for a word inside it needs the operator changed before the load.
			''' </summary>
			Public ReadOnly Property OBSERVACIONES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONES, Parameters.OBSERVACIONES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' OBSERVACIOND is declared VarChar 150, the widest text parameter in the class. Equal
			''' compares the whole text.
			''' </summary>
			Public ReadOnly Property OBSERVACIOND() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIOND, Parameters.OBSERVACIOND, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' OBSERVACIONT is declared VarChar 98, the same as OBSERVACIONES and OBSERVACIONC.
			''' Each is a separate column with its own condition.
			''' </summary>
			Public ReadOnly Property OBSERVACIONT() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONT, Parameters.OBSERVACIONT, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' OBSERVACIONC is declared VarChar 98. An Equal test on it never matches rows where it
			''' is null.
			''' </summary>
			Public ReadOnly Property OBSERVACIONC() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACIONC, Parameters.OBSERVACIONC, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' OBSERVACION is declared VarChar 70, narrower than the other OBSERVACION columns,
			''' which are 98 or 150.
			''' </summary>
			Public ReadOnly Property OBSERVACION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.OBSERVACION, Parameters.OBSERVACION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PESONETO is compared as Decimal. Nothing in this class checks it against PESOBRUTO.
			''' </summary>
			Public ReadOnly Property PESONETO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PESONETO, Parameters.PESONETO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PESOBRUTO is compared as Decimal, with precision and scale taken from the value set
			''' on the condition.
			''' </summary>
			Public ReadOnly Property PESOBRUTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PESOBRUTO, Parameters.PESOBRUTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' TOTALBULTOS is compared as Decimal, not Int, so a filter value such as 2.5 is sent
			''' as written.
			''' </summary>
			Public ReadOnly Property TOTALBULTOS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TOTALBULTOS, Parameters.TOTALBULTOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' ORIGINARIA is compared as Int. Null rows are excluded by any Equal test.
			''' </summary>
			Public ReadOnly Property ORIGINARIA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ORIGINARIA, Parameters.ORIGINARIA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PLAZO is compared as Decimal even though many of the other counters here are Int, so
			''' fractional values take part in the comparison.
			''' </summary>
			Public ReadOnly Property PLAZO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PLAZO, Parameters.PLAZO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' TASACAMBIO is compared as Decimal. Equal on a rate needs the exact stored value,
			''' scale aside, to match.
			''' </summary>
			Public ReadOnly Property TASACAMBIO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' REMISION is tested as VarChar 50 with an Equal test on the whole text.
			''' </summary>
			Public ReadOnly Property REMISION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.REMISION, Parameters.REMISION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' ANTICIPO is compared as Decimal. ANTICIPOIVA is a separate column with its own
			''' condition.
			''' </summary>
			Public ReadOnly Property ANTICIPO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ANTICIPO, Parameters.ANTICIPO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' CPAGO is compared as Int. The operator starts as Equal.
			''' </summary>
			Public ReadOnly Property CPAGO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CPAGO, Parameters.CPAGO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' DIRECCIONENTREGA is tested as VarChar 30. Equal requires the full text to match,
			''' trailing spaces aside.
			''' </summary>
			Public ReadOnly Property DIRECCIONENTREGA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DIRECCIONENTREGA, Parameters.DIRECCIONENTREGA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' SERIALES is compared as Int, not as text, despite sitting among text columns in the
			''' table order.
			''' </summary>
			Public ReadOnly Property SERIALES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SERIALES, Parameters.SERIALES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' DOCUMENTO is tested as VarChar 12, the same width as PEDIDO and NUM_DOC_ESPERA.
			''' </summary>
			Public ReadOnly Property DOCUMENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' NUM_DOC_ESPERA is tested as VarChar 12. The underscores are part of the column name
			''' and of the @ parameter name.
			''' </summary>
			Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUM_DOC_ESPERA, Parameters.NUM_DOC_ESPERA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' ZONA is tested as VarChar 3, so "1" and "001" are different values for this
			''' condition.
			''' </summary>
			Public ReadOnly Property ZONA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ZONA, Parameters.ZONA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' DOMICILIO is tested as VarChar 6. VALORDOMICILIO is a separate Decimal column with
			''' its own condition.
			''' </summary>
			Public ReadOnly Property DOMICILIO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DOMICILIO, Parameters.DOMICILIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' FORMAPAGO is tested as VarChar 2, so any value compared is at most two characters as
			''' declared.
			''' </summary>
			Public ReadOnly Property FORMAPAGO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FORMAPAGO, Parameters.FORMAPAGO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PROPINA is compared as Decimal, while PROPINAEFECTIVO is compared as Int.
			''' </summary>
			Public ReadOnly Property PROPINA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PROPINA, Parameters.PROPINA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' DEVUELTO is compared as Decimal. No relation to RECIBIDO or VALOR is applied by the
			''' condition.
			''' </summary>
			Public ReadOnly Property DEVUELTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DEVUELTO, Parameters.DEVUELTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' RECIBIDO is compared as Decimal, with precision and scale taken from the value
			''' given.
			''' </summary>
			Public ReadOnly Property RECIBIDO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RECIBIDO, Parameters.RECIBIDO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' VALORDOMICILIO is compared as Decimal, separately from the text column DOMICILIO.
			''' </summary>
			Public ReadOnly Property VALORDOMICILIO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VALORDOMICILIO, Parameters.VALORDOMICILIO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' PROPINAEFECTIVO is compared as Int, so a filter value must be a whole number.
			''' </summary>
			Public ReadOnly Property PROPINAEFECTIVO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PROPINAEFECTIVO, Parameters.PROPINAEFECTIVO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' MESA is tested as VarChar 6 and compared as text, so "5" and "05" do not match each
			''' other.
			''' </summary>
			Public ReadOnly Property MESA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.MESA, Parameters.MESA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' The clause whose entity's query receives every condition created here.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' Returns the same WhereParameter on every access, so using Where.NUMERO twice sets one
		''' condition twice instead of adding two. To filter one column twice, for example a lower
		''' and an upper bound of a range, take the second condition from TearOff, which always adds
		''' a new one. The cached instance stays until WhereClauseReset or FlushData drops it. Every
		''' cached property of this class follows the same rule.
		''' </summary>
		Public ReadOnly Property NUMERO() As WhereParameter 
			Get
				' The first read goes through TearOff.NUMERO, which both creates and registers the
				' condition. Later reads skip this branch and return the stored object, so they
				' add no second NUMERO condition to the query.
				If Me._NUMERO_W Is Nothing Then
					Me._NUMERO_W = TearOff.NUMERO
				End If
				Return Me._NUMERO_W
			End Get
		End Property

		''' <summary>
		''' Where.MES and Where.TearOff.MES can both be used in one query. The cached one counts as
		''' one condition, and each tear-off read adds another.
		''' </summary>
		Public ReadOnly Property MES() As WhereParameter 
			Get
				If Me._MES_W Is Nothing Then
					Me._MES_W = TearOff.MES
				End If
				Return Me._MES_W
			End Get
		End Property

		''' <summary>
		''' Setting a value on Where.ANULADO in two places leaves the value set last, because both
		''' places hold the same object.
		''' </summary>
		Public ReadOnly Property ANULADO() As WhereParameter 
			Get
				If Me._ANULADO_W Is Nothing Then
					Me._ANULADO_W = TearOff.ANULADO
				End If
				Return Me._ANULADO_W
			End Get
		End Property

		''' <summary>
		''' A FECHA range takes two conditions. Set the lower bound on this cached one, then take
		''' the upper bound from TearOff.FECHA, since a second read here returns the same object
		''' again.
		''' </summary>
		Public ReadOnly Property FECHA() As WhereParameter 
			Get
				If Me._FECHA_W Is Nothing Then
					Me._FECHA_W = TearOff.FECHA
				End If
				Return Me._FECHA_W
			End Get
		End Property

		''' <summary>
		''' Once Where.NIT has been read, the condition stays in the query with whatever value it
		''' holds, even if the caller never sets one, until WhereClauseReset or FlushData.
		''' </summary>
		Public ReadOnly Property NIT() As WhereParameter 
			Get
				If Me._NIT_W Is Nothing Then
					Me._NIT_W = TearOff.NIT
				End If
				Return Me._NIT_W
			End Get
		End Property

		''' <summary>
		''' The cache means a VENCIMIENTO condition set for one load is still present on the next
		''' load of the same entity unless the clause is reset.
		''' </summary>
		Public ReadOnly Property VENCIMIENTO() As WhereParameter 
			Get
				If Me._VENCIMIENTO_W Is Nothing Then
					Me._VENCIMIENTO_W = TearOff.VENCIMIENTO
				End If
				Return Me._VENCIMIENTO_W
			End Get
		End Property

		Public ReadOnly Property VENDEDOR() As WhereParameter 
			Get
				If Me._VENDEDOR_W Is Nothing Then
					Me._VENDEDOR_W = TearOff.VENDEDOR
				End If
				Return Me._VENDEDOR_W
			End Get
		End Property

		Public ReadOnly Property TERMINAL() As WhereParameter 
			Get
				If Me._TERMINAL_W Is Nothing Then
					Me._TERMINAL_W = TearOff.TERMINAL
				End If
				Return Me._TERMINAL_W
			End Get
		End Property

		''' <summary>
		''' For a VALOR band, such as at least 1000 and below 5000, the first bound goes on this
		''' cached object and the second on TearOff.VALOR, each with its own operator.
		''' </summary>
		Public ReadOnly Property VALOR() As WhereParameter 
			Get
				If Me._VALOR_W Is Nothing Then
					Me._VALOR_W = TearOff.VALOR
				End If
				Return Me._VALOR_W
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As WhereParameter 
			Get
				If Me._DESCUENTO_W Is Nothing Then
					Me._DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return Me._DESCUENTO_W
			End Get
		End Property

		Public ReadOnly Property CODIGORETENCION() As WhereParameter 
			Get
				If Me._CODIGORETENCION_W Is Nothing Then
					Me._CODIGORETENCION_W = TearOff.CODIGORETENCION
				End If
				Return Me._CODIGORETENCION_W
			End Get
		End Property

		Public ReadOnly Property RETEFUENTE() As WhereParameter 
			Get
				If Me._RETEFUENTE_W Is Nothing Then
					Me._RETEFUENTE_W = TearOff.RETEFUENTE
				End If
				Return Me._RETEFUENTE_W
			End Get
		End Property

		Public ReadOnly Property ANTICIPOIVA() As WhereParameter 
			Get
				If Me._ANTICIPOIVA_W Is Nothing Then
					Me._ANTICIPOIVA_W = TearOff.ANTICIPOIVA
				End If
				Return Me._ANTICIPOIVA_W
			End Get
		End Property

		''' <summary>
		''' Where.IVA is created and registered on first read, after the constructor of WhereClause
		''' has run. Before that read no IVA condition exists.
		''' </summary>
		Public ReadOnly Property IVA() As WhereParameter 
			Get
				If Me._IVA_W Is Nothing Then
					Me._IVA_W = TearOff.IVA
				End If
				Return Me._IVA_W
			End Get
		End Property

		Public ReadOnly Property BODEGA() As WhereParameter 
			Get
				If Me._BODEGA_W Is Nothing Then
					Me._BODEGA_W = TearOff.BODEGA
				End If
				Return Me._BODEGA_W
			End Get
		End Property

		Public ReadOnly Property ESPERA() As WhereParameter 
			Get
				If Me._ESPERA_W Is Nothing Then
					Me._ESPERA_W = TearOff.ESPERA
				End If
				Return Me._ESPERA_W
			End Get
		End Property

		Public ReadOnly Property IMPRESO() As WhereParameter 
			Get
				If Me._IMPRESO_W Is Nothing Then
					Me._IMPRESO_W = TearOff.IMPRESO
				End If
				Return Me._IMPRESO_W
			End Get
		End Property

		Public ReadOnly Property RETENCIONICA() As WhereParameter 
			Get
				If Me._RETENCIONICA_W Is Nothing Then
					Me._RETENCIONICA_W = TearOff.RETENCIONICA
				End If
				Return Me._RETENCIONICA_W
			End Get
		End Property

		''' <summary>
		''' A creation-date window on FECHACREACION follows the same two-object pattern as FECHA.
		''' The cached object holds one bound and a tear-off holds the other.
		''' </summary>
		Public ReadOnly Property FECHACREACION() As WhereParameter 
			Get
				If Me._FECHACREACION_W Is Nothing Then
					Me._FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return Me._FECHACREACION_W
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() As WhereParameter 
			Get
				If Me._CLAVEUSUARIO_W Is Nothing Then
					Me._CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return Me._CLAVEUSUARIO_W
			End Get
		End Property

		Public ReadOnly Property TRASLADO_GM() As WhereParameter 
			Get
				If Me._TRASLADO_GM_W Is Nothing Then
					Me._TRASLADO_GM_W = TearOff.TRASLADO_GM
				End If
				Return Me._TRASLADO_GM_W
			End Get
		End Property

		Public ReadOnly Property PEDIDO() As WhereParameter 
			Get
				If Me._PEDIDO_W Is Nothing Then
					Me._PEDIDO_W = TearOff.PEDIDO
				End If
				Return Me._PEDIDO_W
			End Get
		End Property

		Public ReadOnly Property ORDENCOMPRA() As WhereParameter 
			Get
				If Me._ORDENCOMPRA_W Is Nothing Then
					Me._ORDENCOMPRA_W = TearOff.ORDENCOMPRA
				End If
				Return Me._ORDENCOMPRA_W
			End Get
		End Property

		Public ReadOnly Property ICOTERM() As WhereParameter 
			Get
				If Me._ICOTERM_W Is Nothing Then
					Me._ICOTERM_W = TearOff.ICOTERM
				End If
				Return Me._ICOTERM_W
			End Get
		End Property

		Public ReadOnly Property PUERTOEMBARQUE() As WhereParameter 
			Get
				If Me._PUERTOEMBARQUE_W Is Nothing Then
					Me._PUERTOEMBARQUE_W = TearOff.PUERTOEMBARQUE
				End If
				Return Me._PUERTOEMBARQUE_W
			End Get
		End Property

		Public ReadOnly Property PUERTOLLEGADA() As WhereParameter 
			Get
				If Me._PUERTOLLEGADA_W Is Nothing Then
					Me._PUERTOLLEGADA_W = TearOff.PUERTOLLEGADA
				End If
				Return Me._PUERTOLLEGADA_W
			End Get
		End Property

		''' <summary>
		''' Repeated reads of Where.OBSERVACIONES in a loop return one object, so only the last
		''' value assigned in the loop is applied.
		''' </summary>
		Public ReadOnly Property OBSERVACIONES() As WhereParameter 
			Get
				If Me._OBSERVACIONES_W Is Nothing Then
					Me._OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return Me._OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIOND() As WhereParameter 
			Get
				If Me._OBSERVACIOND_W Is Nothing Then
					Me._OBSERVACIOND_W = TearOff.OBSERVACIOND
				End If
				Return Me._OBSERVACIOND_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONT() As WhereParameter 
			Get
				If Me._OBSERVACIONT_W Is Nothing Then
					Me._OBSERVACIONT_W = TearOff.OBSERVACIONT
				End If
				Return Me._OBSERVACIONT_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONC() As WhereParameter 
			Get
				If Me._OBSERVACIONC_W Is Nothing Then
					Me._OBSERVACIONC_W = TearOff.OBSERVACIONC
				End If
				Return Me._OBSERVACIONC_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACION() As WhereParameter 
			Get
				If Me._OBSERVACION_W Is Nothing Then
					Me._OBSERVACION_W = TearOff.OBSERVACION
				End If
				Return Me._OBSERVACION_W
			End Get
		End Property

		Public ReadOnly Property PESONETO() As WhereParameter 
			Get
				If Me._PESONETO_W Is Nothing Then
					Me._PESONETO_W = TearOff.PESONETO
				End If
				Return Me._PESONETO_W
			End Get
		End Property

		Public ReadOnly Property PESOBRUTO() As WhereParameter 
			Get
				If Me._PESOBRUTO_W Is Nothing Then
					Me._PESOBRUTO_W = TearOff.PESOBRUTO
				End If
				Return Me._PESOBRUTO_W
			End Get
		End Property

		Public ReadOnly Property TOTALBULTOS() As WhereParameter 
			Get
				If Me._TOTALBULTOS_W Is Nothing Then
					Me._TOTALBULTOS_W = TearOff.TOTALBULTOS
				End If
				Return Me._TOTALBULTOS_W
			End Get
		End Property

		Public ReadOnly Property ORIGINARIA() As WhereParameter 
			Get
				If Me._ORIGINARIA_W Is Nothing Then
					Me._ORIGINARIA_W = TearOff.ORIGINARIA
				End If
				Return Me._ORIGINARIA_W
			End Get
		End Property

		''' <summary>
		''' Where.PLAZO holds a Decimal comparison; the cached object can be reused across loads
		''' with a new value, as long as the clause has not been reset in between.
		''' </summary>
		Public ReadOnly Property PLAZO() As WhereParameter 
			Get
				If Me._PLAZO_W Is Nothing Then
					Me._PLAZO_W = TearOff.PLAZO
				End If
				Return Me._PLAZO_W
			End Get
		End Property

		Public ReadOnly Property TASACAMBIO() As WhereParameter 
			Get
				If Me._TASACAMBIO_W Is Nothing Then
					Me._TASACAMBIO_W = TearOff.TASACAMBIO
				End If
				Return Me._TASACAMBIO_W
			End Get
		End Property

		Public ReadOnly Property REMISION() As WhereParameter 
			Get
				If Me._REMISION_W Is Nothing Then
					Me._REMISION_W = TearOff.REMISION
				End If
				Return Me._REMISION_W
			End Get
		End Property

		Public ReadOnly Property ANTICIPO() As WhereParameter 
			Get
				If Me._ANTICIPO_W Is Nothing Then
					Me._ANTICIPO_W = TearOff.ANTICIPO
				End If
				Return Me._ANTICIPO_W
			End Get
		End Property

		Public ReadOnly Property CPAGO() As WhereParameter 
			Get
				If Me._CPAGO_W Is Nothing Then
					Me._CPAGO_W = TearOff.CPAGO
				End If
				Return Me._CPAGO_W
			End Get
		End Property

		Public ReadOnly Property DIRECCIONENTREGA() As WhereParameter 
			Get
				If Me._DIRECCIONENTREGA_W Is Nothing Then
					Me._DIRECCIONENTREGA_W = TearOff.DIRECCIONENTREGA
				End If
				Return Me._DIRECCIONENTREGA_W
			End Get
		End Property

		Public ReadOnly Property SERIALES() As WhereParameter 
			Get
				If Me._SERIALES_W Is Nothing Then
					Me._SERIALES_W = TearOff.SERIALES
				End If
				Return Me._SERIALES_W
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As WhereParameter 
			Get
				If Me._DOCUMENTO_W Is Nothing Then
					Me._DOCUMENTO_W = TearOff.DOCUMENTO
				End If
				Return Me._DOCUMENTO_W
			End Get
		End Property

		Public ReadOnly Property NUM_DOC_ESPERA() As WhereParameter 
			Get
				If Me._NUM_DOC_ESPERA_W Is Nothing Then
					Me._NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
				End If
				Return Me._NUM_DOC_ESPERA_W
			End Get
		End Property

		Public ReadOnly Property ZONA() As WhereParameter 
			Get
				If Me._ZONA_W Is Nothing Then
					Me._ZONA_W = TearOff.ZONA
				End If
				Return Me._ZONA_W
			End Get
		End Property

		Public ReadOnly Property DOMICILIO() As WhereParameter 
			Get
				If Me._DOMICILIO_W Is Nothing Then
					Me._DOMICILIO_W = TearOff.DOMICILIO
				End If
				Return Me._DOMICILIO_W
			End Get
		End Property

		Public ReadOnly Property FORMAPAGO() As WhereParameter 
			Get
				If Me._FORMAPAGO_W Is Nothing Then
					Me._FORMAPAGO_W = TearOff.FORMAPAGO
				End If
				Return Me._FORMAPAGO_W
			End Get
		End Property

		''' <summary>
		''' Filtering on both PROPINA and PROPINAEFECTIVO takes two separate cached properties,
		''' because each column has its own field and condition.
		''' </summary>
		Public ReadOnly Property PROPINA() As WhereParameter 
			Get
				If Me._PROPINA_W Is Nothing Then
					Me._PROPINA_W = TearOff.PROPINA
				End If
				Return Me._PROPINA_W
			End Get
		End Property

		Public ReadOnly Property DEVUELTO() As WhereParameter 
			Get
				If Me._DEVUELTO_W Is Nothing Then
					Me._DEVUELTO_W = TearOff.DEVUELTO
				End If
				Return Me._DEVUELTO_W
			End Get
		End Property

		Public ReadOnly Property RECIBIDO() As WhereParameter 
			Get
				If Me._RECIBIDO_W Is Nothing Then
					Me._RECIBIDO_W = TearOff.RECIBIDO
				End If
				Return Me._RECIBIDO_W
			End Get
		End Property

		Public ReadOnly Property VALORDOMICILIO() As WhereParameter 
			Get
				If Me._VALORDOMICILIO_W Is Nothing Then
					Me._VALORDOMICILIO_W = TearOff.VALORDOMICILIO
				End If
				Return Me._VALORDOMICILIO_W
			End Get
		End Property

		Public ReadOnly Property PROPINAEFECTIVO() As WhereParameter 
			Get
				If Me._PROPINAEFECTIVO_W Is Nothing Then
					Me._PROPINAEFECTIVO_W = TearOff.PROPINAEFECTIVO
				End If
				Return Me._PROPINAEFECTIVO_W
			End Get
		End Property

		''' <summary>
		''' MESA is the last of the 53 cached properties. Each has a field below and a matching line
		''' in WhereClauseReset.
		''' </summary>
		Public ReadOnly Property MESA() As WhereParameter 
			Get
				If Me._MESA_W Is Nothing Then
					Me._MESA_W = TearOff.MESA
				End If
				Return Me._MESA_W
			End Get
		End Property

		''' <summary>
		''' One cached condition per column, Nothing until first read. WhereClauseReset must clear
		''' every field listed here. A field added without a matching reset line would keep handing
		''' out a parameter that is no longer in the query.
		''' </summary>
		Private _NUMERO_W	As WhereParameter = Nothing
		''' <summary>
		''' Each field is private to this clause and is written only by its property and by
		''' WhereClauseReset. Nothing else replaces a cached condition.
		''' </summary>
		Private _MES_W	As WhereParameter = Nothing
		Private _ANULADO_W	As WhereParameter = Nothing
		Private _FECHA_W	As WhereParameter = Nothing
		Private _NIT_W	As WhereParameter = Nothing
		Private _VENCIMIENTO_W	As WhereParameter = Nothing
		Private _VENDEDOR_W	As WhereParameter = Nothing
		Private _TERMINAL_W	As WhereParameter = Nothing
		Private _VALOR_W	As WhereParameter = Nothing
		Private _DESCUENTO_W	As WhereParameter = Nothing
		Private _CODIGORETENCION_W	As WhereParameter = Nothing
		Private _RETEFUENTE_W	As WhereParameter = Nothing
		Private _ANTICIPOIVA_W	As WhereParameter = Nothing
		Private _IVA_W	As WhereParameter = Nothing
		Private _BODEGA_W	As WhereParameter = Nothing
		Private _ESPERA_W	As WhereParameter = Nothing
		Private _IMPRESO_W	As WhereParameter = Nothing
		Private _RETENCIONICA_W	As WhereParameter = Nothing
		Private _FECHACREACION_W	As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W	As WhereParameter = Nothing
		Private _TRASLADO_GM_W	As WhereParameter = Nothing
		Private _PEDIDO_W	As WhereParameter = Nothing
		Private _ORDENCOMPRA_W	As WhereParameter = Nothing
		Private _ICOTERM_W	As WhereParameter = Nothing
		Private _PUERTOEMBARQUE_W	As WhereParameter = Nothing
		Private _PUERTOLLEGADA_W	As WhereParameter = Nothing
		Private _OBSERVACIONES_W	As WhereParameter = Nothing
		Private _OBSERVACIOND_W	As WhereParameter = Nothing
		Private _OBSERVACIONT_W	As WhereParameter = Nothing
		Private _OBSERVACIONC_W	As WhereParameter = Nothing
		Private _OBSERVACION_W	As WhereParameter = Nothing
		Private _PESONETO_W	As WhereParameter = Nothing
		Private _PESOBRUTO_W	As WhereParameter = Nothing
		Private _TOTALBULTOS_W	As WhereParameter = Nothing
		Private _ORIGINARIA_W	As WhereParameter = Nothing
		Private _PLAZO_W	As WhereParameter = Nothing
		Private _TASACAMBIO_W	As WhereParameter = Nothing
		Private _REMISION_W	As WhereParameter = Nothing
		Private _ANTICIPO_W	As WhereParameter = Nothing
		Private _CPAGO_W	As WhereParameter = Nothing
		Private _DIRECCIONENTREGA_W	As WhereParameter = Nothing
		Private _SERIALES_W	As WhereParameter = Nothing
		Private _DOCUMENTO_W	As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W	As WhereParameter = Nothing
		Private _ZONA_W	As WhereParameter = Nothing
		Private _DOMICILIO_W	As WhereParameter = Nothing
		Private _FORMAPAGO_W	As WhereParameter = Nothing
		Private _PROPINA_W	As WhereParameter = Nothing
		Private _DEVUELTO_W	As WhereParameter = Nothing
		Private _RECIBIDO_W	As WhereParameter = Nothing
		Private _VALORDOMICILIO_W	As WhereParameter = Nothing
		Private _PROPINAEFECTIVO_W	As WhereParameter = Nothing
		Private _MESA_W	As WhereParameter = Nothing

		''' <summary>
		''' Clears every cached condition and then flushes the query's condition list, and both
		''' halves are needed. If only the query were flushed, the cached properties above would
		''' keep handing out parameters that no longer belong to the query, so setting their values
		''' would change nothing. If only the fields were cleared, the old conditions would stay in
		''' the query and be combined with the new ones on the next load.
		''' </summary>
		Public Sub WhereClauseReset()

		' Each assignment clears one field declared above, in the same order. Comparing the two
		' lists line by line shows whether a column is missing from the reset.
		_NUMERO_W	= Nothing
		_MES_W	= Nothing
		_ANULADO_W	= Nothing
		_FECHA_W	= Nothing
		_NIT_W	= Nothing
		_VENCIMIENTO_W	= Nothing
		_VENDEDOR_W	= Nothing
		_TERMINAL_W	= Nothing
		_VALOR_W	= Nothing
		_DESCUENTO_W	= Nothing
		_CODIGORETENCION_W	= Nothing
		_RETEFUENTE_W	= Nothing
		_ANTICIPOIVA_W	= Nothing
		_IVA_W	= Nothing
		_BODEGA_W	= Nothing
		_ESPERA_W	= Nothing
		_IMPRESO_W	= Nothing
		_RETENCIONICA_W	= Nothing
		_FECHACREACION_W	= Nothing
		_CLAVEUSUARIO_W	= Nothing
		_TRASLADO_GM_W	= Nothing
		_PEDIDO_W	= Nothing
		_ORDENCOMPRA_W	= Nothing
		_ICOTERM_W	= Nothing
		_PUERTOEMBARQUE_W	= Nothing
		_PUERTOLLEGADA_W	= Nothing
		_OBSERVACIONES_W	= Nothing
		_OBSERVACIOND_W	= Nothing
		_OBSERVACIONT_W	= Nothing
		_OBSERVACIONC_W	= Nothing
		_OBSERVACION_W	= Nothing
		_PESONETO_W	= Nothing
		_PESOBRUTO_W	= Nothing
		_TOTALBULTOS_W	= Nothing
		_ORIGINARIA_W	= Nothing
		_PLAZO_W	= Nothing
		_TASACAMBIO_W	= Nothing
		_REMISION_W	= Nothing
		_ANTICIPO_W	= Nothing
		_CPAGO_W	= Nothing
		_DIRECCIONENTREGA_W	= Nothing
		_SERIALES_W	= Nothing
		_DOCUMENTO_W	= Nothing
		_NUM_DOC_ESPERA_W	= Nothing
		_ZONA_W	= Nothing
		_DOMICILIO_W	= Nothing
		_FORMAPAGO_W	= Nothing
		_PROPINA_W	= Nothing
		_DEVUELTO_W	= Nothing
		_RECIBIDO_W	= Nothing
		_VALORDOMICILIO_W	= Nothing
		_PROPINAEFECTIVO_W	= Nothing
		_MESA_W	= Nothing
			' Runs after the fields are cleared, so nothing in this clause still points at the
			' flushed parameters.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity whose query receives every condition. It is set once in the constructor and
		''' never changes, so a clause always works on the entity that created it.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' This field is not cleared by WhereClauseReset. The tear-off object carries no condition
		''' of its own, so keeping it across resets changes nothing in the query.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
    End Class	

    ''' <summary>
    ''' Created on first access and bound to this entity. Its cached parameters persist between
    ''' loads until WhereClauseReset or FlushData is called.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                ' Me is passed so the clause reaches this entity's Query. FlushData sets
                ' _whereClause back to Nothing, so the next read lands here again and builds a
                ' clause with empty caches.
                _whereClause = New WhereClause(Me)
            End If
	
            Return _whereClause
        End Get
    End Property	
	''' <summary>
	''' Nothing until the Where property is first read, and again after FlushData.
	''' </summary>
	Private _whereClause As WhereClause = nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Same design as WhereClause, for aggregate columns. The cached properties are here; the
    ''' always-new ones are on TearOff.
    ''' </summary>
    Public Class AggregateClause

		''' <summary>
		''' The aggregate clause keeps its own entity reference, separate from the where clause,
		''' though both point at the same entity when built through the entity's properties.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		Public ReadOnly Property TearOff() As TearOffAggregateParameter
			Get
				' As with the where clause, one tear-off object per aggregate clause serves every
				' cached property and direct caller.
				If _tearOff Is Nothing Then
					_tearOff = New TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Like TearOffWhereParameter, but each read registers an aggregate instead of a condition.
		''' </summary>
		Public class TearOffAggregateParameter

			''' <summary>
			''' Only the owning clause is stored, which is enough to reach the entity's query for
			''' every aggregate created here.
			''' </summary>
			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
		
		''' <summary>
		''' Each read registers a new AggregateParameter with the entity's query, so touching the
		''' property adds an aggregate. Unlike the where tear-offs no operand is given; what to
		''' compute is set on the returned object. All properties of this class behave this way.
		''' </summary>
		Public ReadOnly Property NUMERO() As AggregateParameter
			Get
				' The aggregate carries Parameters.NUMERO, the Char 12 declaration. Over character
				' data SQL Server accepts COUNT, MIN and MAX but rejects SUM and AVG, so only the
				' first three are usable on this column.
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' MES is VarChar, so only counting, MIN and MAX apply. MIN and MAX compare it as text, not
		''' as numbers or dates.
		''' </summary>
		Public ReadOnly Property MES() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MES, Parameters.MES)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' ANULADO is Int. SQL Server's AVG over an Int column returns an Int, so the average of 1
		''' and 2 comes back as 1, not 1.5.
		''' </summary>
		Public ReadOnly Property ANULADO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' FECHA is a DateTime. MIN and MAX give the earliest and latest stored moments, while SUM
		''' and AVG are rejected by SQL Server for this type.
		''' </summary>
		Public ReadOnly Property FECHA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHA, Parameters.FECHA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' NIT is VarChar 20. A count over it skips rows where it is null, as any SQL count over a
		''' column does.
		''' </summary>
		Public ReadOnly Property NIT() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NIT, Parameters.NIT)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' VENCIMIENTO is a DateTime. MAX returns the latest due date, and null rows are ignored by
		''' the aggregate.
		''' </summary>
		Public ReadOnly Property VENCIMIENTO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VENCIMIENTO, Parameters.VENCIMIENTO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property VENDEDOR() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VENDEDOR, Parameters.VENDEDOR)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property TERMINAL() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TERMINAL, Parameters.TERMINAL)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' VALOR is Decimal, so SUM and AVG both work. Rows with a null VALOR are ignored by them
		''' rather than counted as zero.
		''' </summary>
		Public ReadOnly Property VALOR() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' DESCUENTO is Decimal. A sum over rows that are all null yields null, not 0, under SQL
		''' rules.
		''' </summary>
		Public ReadOnly Property DESCUENTO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property CODIGORETENCION() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGORETENCION, Parameters.CODIGORETENCION)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property RETEFUENTE() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RETEFUENTE, Parameters.RETEFUENTE)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ANTICIPOIVA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANTICIPOIVA, Parameters.ANTICIPOIVA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' IVA is Decimal. A sum of IVA is computed from the stored column only, never derived from
		''' VALOR.
		''' </summary>
		Public ReadOnly Property IVA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.IVA, Parameters.IVA)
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

		''' <summary>
		''' ESPERA is Int. AVG over it truncates to a whole number, because SQL Server keeps the Int
		''' type.
		''' </summary>
		Public ReadOnly Property ESPERA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ESPERA, Parameters.ESPERA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property IMPRESO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.IMPRESO, Parameters.IMPRESO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property RETENCIONICA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RETENCIONICA, Parameters.RETENCIONICA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' FECHACREACION is a DateTime. MIN and MAX are the usable functions here.
		''' </summary>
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

		Public ReadOnly Property TRASLADO_GM() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TRASLADO_GM, Parameters.TRASLADO_GM)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PEDIDO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PEDIDO, Parameters.PEDIDO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' ORDENCOMPRA is VarChar 30. MIN and MAX order it as text, so "10" sorts before "9".
		''' </summary>
		Public ReadOnly Property ORDENCOMPRA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ORDENCOMPRA, Parameters.ORDENCOMPRA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ICOTERM() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ICOTERM, Parameters.ICOTERM)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PUERTOEMBARQUE() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PUERTOEMBARQUE, Parameters.PUERTOEMBARQUE)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PUERTOLLEGADA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PUERTOLLEGADA, Parameters.PUERTOLLEGADA)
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

		Public ReadOnly Property OBSERVACIOND() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIOND, Parameters.OBSERVACIOND)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONT() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONT, Parameters.OBSERVACIONT)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONC() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACIONC, Parameters.OBSERVACIONC)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property OBSERVACION() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.OBSERVACION, Parameters.OBSERVACION)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' PESONETO is Decimal, so sums and averages keep the fraction.
		''' </summary>
		Public ReadOnly Property PESONETO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PESONETO, Parameters.PESONETO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property PESOBRUTO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PESOBRUTO, Parameters.PESOBRUTO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' TOTALBULTOS is Decimal, not Int, so its average is not truncated the way ESPERA's is.
		''' </summary>
		Public ReadOnly Property TOTALBULTOS() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TOTALBULTOS, Parameters.TOTALBULTOS)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ORIGINARIA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ORIGINARIA, Parameters.ORIGINARIA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' PLAZO is Decimal, so AVG returns a fraction: an average of 30 and 45 comes back as 37.5,
		''' not 37.
		''' </summary>
		Public ReadOnly Property PLAZO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PLAZO, Parameters.PLAZO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' TASACAMBIO is Decimal. A sum of rates is allowed by SQL Server, though AVG, MIN and MAX
		''' are the functions whose result stays in rate units.
		''' </summary>
		Public ReadOnly Property TASACAMBIO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TASACAMBIO, Parameters.TASACAMBIO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property REMISION() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REMISION, Parameters.REMISION)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property ANTICIPO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANTICIPO, Parameters.ANTICIPO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' CPAGO is Int, so AVG truncates. For an average of 1 and 4 SQL Server returns 2.
		''' </summary>
		Public ReadOnly Property CPAGO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CPAGO, Parameters.CPAGO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DIRECCIONENTREGA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DIRECCIONENTREGA, Parameters.DIRECCIONENTREGA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property SERIALES() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SERIALES, Parameters.SERIALES)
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

		Public ReadOnly Property DOMICILIO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOMICILIO, Parameters.DOMICILIO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property FORMAPAGO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FORMAPAGO, Parameters.FORMAPAGO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' PROPINA is Decimal, so SUM keeps cents. PROPINAEFECTIVO is Int and sums as whole
		''' numbers.
		''' </summary>
		Public ReadOnly Property PROPINA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PROPINA, Parameters.PROPINA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property DEVUELTO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DEVUELTO, Parameters.DEVUELTO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' RECIBIDO is Decimal. Summing it and DEVUELTO takes two aggregates, one per column.
		''' </summary>
		Public ReadOnly Property RECIBIDO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RECIBIDO, Parameters.RECIBIDO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property VALORDOMICILIO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALORDOMICILIO, Parameters.VALORDOMICILIO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' PROPINAEFECTIVO is Int. Its sum is an Int in SQL Server and can overflow that type for
		''' very large totals.
		''' </summary>
		Public ReadOnly Property PROPINAEFECTIVO() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PROPINAEFECTIVO, Parameters.PROPINAEFECTIVO)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		''' <summary>
		''' MESA is VarChar 6, so only counting, MIN and MAX apply.
		''' </summary>
		Public ReadOnly Property MESA() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MESA, Parameters.MESA)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			''' <summary>
			''' The clause whose entity's query receives every aggregate created here.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Cached like the WhereClause properties, so repeated reads return one registered
		''' AggregateParameter. To compute two aggregates over the same column, such as a sum and a
		''' count of VALOR, take the second from TearOff.
		''' </summary>
		Public ReadOnly Property NUMERO() As AggregateParameter 
			Get
				' The first read goes through TearOff.NUMERO and so registers the aggregate. Later
				' reads return the stored object and add nothing.
				If Me._NUMERO_W Is Nothing Then
					Me._NUMERO_W = TearOff.NUMERO
				End If
				Return Me._NUMERO_W
			End Get
		End Property

		Public ReadOnly Property MES() As AggregateParameter 
			Get
				If Me._MES_W Is Nothing Then
					Me._MES_W = TearOff.MES
				End If
				Return Me._MES_W
			End Get
		End Property

		Public ReadOnly Property ANULADO() As AggregateParameter 
			Get
				If Me._ANULADO_W Is Nothing Then
					Me._ANULADO_W = TearOff.ANULADO
				End If
				Return Me._ANULADO_W
			End Get
		End Property

		Public ReadOnly Property FECHA() As AggregateParameter 
			Get
				If Me._FECHA_W Is Nothing Then
					Me._FECHA_W = TearOff.FECHA
				End If
				Return Me._FECHA_W
			End Get
		End Property

		Public ReadOnly Property NIT() As AggregateParameter 
			Get
				If Me._NIT_W Is Nothing Then
					Me._NIT_W = TearOff.NIT
				End If
				Return Me._NIT_W
			End Get
		End Property

		Public ReadOnly Property VENCIMIENTO() As AggregateParameter 
			Get
				If Me._VENCIMIENTO_W Is Nothing Then
					Me._VENCIMIENTO_W = TearOff.VENCIMIENTO
				End If
				Return Me._VENCIMIENTO_W
			End Get
		End Property

		Public ReadOnly Property VENDEDOR() As AggregateParameter 
			Get
				If Me._VENDEDOR_W Is Nothing Then
					Me._VENDEDOR_W = TearOff.VENDEDOR
				End If
				Return Me._VENDEDOR_W
			End Get
		End Property

		Public ReadOnly Property TERMINAL() As AggregateParameter 
			Get
				If Me._TERMINAL_W Is Nothing Then
					Me._TERMINAL_W = TearOff.TERMINAL
				End If
				Return Me._TERMINAL_W
			End Get
		End Property

		''' <summary>
		''' A sum and an average of VALOR in one query need two objects. The sum can use this cached
		''' one and the average a TearOff.VALOR read.
		''' </summary>
		Public ReadOnly Property VALOR() As AggregateParameter 
			Get
				If Me._VALOR_W Is Nothing Then
					Me._VALOR_W = TearOff.VALOR
				End If
				Return Me._VALOR_W
			End Get
		End Property

		Public ReadOnly Property DESCUENTO() As AggregateParameter 
			Get
				If Me._DESCUENTO_W Is Nothing Then
					Me._DESCUENTO_W = TearOff.DESCUENTO
				End If
				Return Me._DESCUENTO_W
			End Get
		End Property

		Public ReadOnly Property CODIGORETENCION() As AggregateParameter 
			Get
				If Me._CODIGORETENCION_W Is Nothing Then
					Me._CODIGORETENCION_W = TearOff.CODIGORETENCION
				End If
				Return Me._CODIGORETENCION_W
			End Get
		End Property

		Public ReadOnly Property RETEFUENTE() As AggregateParameter 
			Get
				If Me._RETEFUENTE_W Is Nothing Then
					Me._RETEFUENTE_W = TearOff.RETEFUENTE
				End If
				Return Me._RETEFUENTE_W
			End Get
		End Property

		Public ReadOnly Property ANTICIPOIVA() As AggregateParameter 
			Get
				If Me._ANTICIPOIVA_W Is Nothing Then
					Me._ANTICIPOIVA_W = TearOff.ANTICIPOIVA
				End If
				Return Me._ANTICIPOIVA_W
			End Get
		End Property

		''' <summary>
		''' Reading Aggregate.IVA registers the aggregate immediately. It stays in the query, even
		''' unused, until AggregateClauseReset or FlushData.
		''' </summary>
		Public ReadOnly Property IVA() As AggregateParameter 
			Get
				If Me._IVA_W Is Nothing Then
					Me._IVA_W = TearOff.IVA
				End If
				Return Me._IVA_W
			End Get
		End Property

		Public ReadOnly Property BODEGA() As AggregateParameter 
			Get
				If Me._BODEGA_W Is Nothing Then
					Me._BODEGA_W = TearOff.BODEGA
				End If
				Return Me._BODEGA_W
			End Get
		End Property

		Public ReadOnly Property ESPERA() As AggregateParameter 
			Get
				If Me._ESPERA_W Is Nothing Then
					Me._ESPERA_W = TearOff.ESPERA
				End If
				Return Me._ESPERA_W
			End Get
		End Property

		Public ReadOnly Property IMPRESO() As AggregateParameter 
			Get
				If Me._IMPRESO_W Is Nothing Then
					Me._IMPRESO_W = TearOff.IMPRESO
				End If
				Return Me._IMPRESO_W
			End Get
		End Property

		Public ReadOnly Property RETENCIONICA() As AggregateParameter 
			Get
				If Me._RETENCIONICA_W Is Nothing Then
					Me._RETENCIONICA_W = TearOff.RETENCIONICA
				End If
				Return Me._RETENCIONICA_W
			End Get
		End Property

		''' <summary>
		''' For both the earliest and the latest FECHACREACION, take MIN here and MAX from
		''' TearOff.FECHACREACION.
		''' </summary>
		Public ReadOnly Property FECHACREACION() As AggregateParameter 
			Get
				If Me._FECHACREACION_W Is Nothing Then
					Me._FECHACREACION_W = TearOff.FECHACREACION
				End If
				Return Me._FECHACREACION_W
			End Get
		End Property

		Public ReadOnly Property CLAVEUSUARIO() As AggregateParameter 
			Get
				If Me._CLAVEUSUARIO_W Is Nothing Then
					Me._CLAVEUSUARIO_W = TearOff.CLAVEUSUARIO
				End If
				Return Me._CLAVEUSUARIO_W
			End Get
		End Property

		Public ReadOnly Property TRASLADO_GM() As AggregateParameter 
			Get
				If Me._TRASLADO_GM_W Is Nothing Then
					Me._TRASLADO_GM_W = TearOff.TRASLADO_GM
				End If
				Return Me._TRASLADO_GM_W
			End Get
		End Property

		Public ReadOnly Property PEDIDO() As AggregateParameter 
			Get
				If Me._PEDIDO_W Is Nothing Then
					Me._PEDIDO_W = TearOff.PEDIDO
				End If
				Return Me._PEDIDO_W
			End Get
		End Property

		Public ReadOnly Property ORDENCOMPRA() As AggregateParameter 
			Get
				If Me._ORDENCOMPRA_W Is Nothing Then
					Me._ORDENCOMPRA_W = TearOff.ORDENCOMPRA
				End If
				Return Me._ORDENCOMPRA_W
			End Get
		End Property

		Public ReadOnly Property ICOTERM() As AggregateParameter 
			Get
				If Me._ICOTERM_W Is Nothing Then
					Me._ICOTERM_W = TearOff.ICOTERM
				End If
				Return Me._ICOTERM_W
			End Get
		End Property

		Public ReadOnly Property PUERTOEMBARQUE() As AggregateParameter 
			Get
				If Me._PUERTOEMBARQUE_W Is Nothing Then
					Me._PUERTOEMBARQUE_W = TearOff.PUERTOEMBARQUE
				End If
				Return Me._PUERTOEMBARQUE_W
			End Get
		End Property

		Public ReadOnly Property PUERTOLLEGADA() As AggregateParameter 
			Get
				If Me._PUERTOLLEGADA_W Is Nothing Then
					Me._PUERTOLLEGADA_W = TearOff.PUERTOLLEGADA
				End If
				Return Me._PUERTOLLEGADA_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONES() As AggregateParameter 
			Get
				If Me._OBSERVACIONES_W Is Nothing Then
					Me._OBSERVACIONES_W = TearOff.OBSERVACIONES
				End If
				Return Me._OBSERVACIONES_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIOND() As AggregateParameter 
			Get
				If Me._OBSERVACIOND_W Is Nothing Then
					Me._OBSERVACIOND_W = TearOff.OBSERVACIOND
				End If
				Return Me._OBSERVACIOND_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONT() As AggregateParameter 
			Get
				If Me._OBSERVACIONT_W Is Nothing Then
					Me._OBSERVACIONT_W = TearOff.OBSERVACIONT
				End If
				Return Me._OBSERVACIONT_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACIONC() As AggregateParameter 
			Get
				If Me._OBSERVACIONC_W Is Nothing Then
					Me._OBSERVACIONC_W = TearOff.OBSERVACIONC
				End If
				Return Me._OBSERVACIONC_W
			End Get
		End Property

		Public ReadOnly Property OBSERVACION() As AggregateParameter 
			Get
				If Me._OBSERVACION_W Is Nothing Then
					Me._OBSERVACION_W = TearOff.OBSERVACION
				End If
				Return Me._OBSERVACION_W
			End Get
		End Property

		''' <summary>
		''' PESONETO and PESOBRUTO each have their own cached aggregate, so a sum of each takes one
		''' read of each property.
		''' </summary>
		Public ReadOnly Property PESONETO() As AggregateParameter 
			Get
				If Me._PESONETO_W Is Nothing Then
					Me._PESONETO_W = TearOff.PESONETO
				End If
				Return Me._PESONETO_W
			End Get
		End Property

		Public ReadOnly Property PESOBRUTO() As AggregateParameter 
			Get
				If Me._PESOBRUTO_W Is Nothing Then
					Me._PESOBRUTO_W = TearOff.PESOBRUTO
				End If
				Return Me._PESOBRUTO_W
			End Get
		End Property

		Public ReadOnly Property TOTALBULTOS() As AggregateParameter 
			Get
				If Me._TOTALBULTOS_W Is Nothing Then
					Me._TOTALBULTOS_W = TearOff.TOTALBULTOS
				End If
				Return Me._TOTALBULTOS_W
			End Get
		End Property

		Public ReadOnly Property ORIGINARIA() As AggregateParameter 
			Get
				If Me._ORIGINARIA_W Is Nothing Then
					Me._ORIGINARIA_W = TearOff.ORIGINARIA
				End If
				Return Me._ORIGINARIA_W
			End Get
		End Property

		Public ReadOnly Property PLAZO() As AggregateParameter 
			Get
				If Me._PLAZO_W Is Nothing Then
					Me._PLAZO_W = TearOff.PLAZO
				End If
				Return Me._PLAZO_W
			End Get
		End Property

		Public ReadOnly Property TASACAMBIO() As AggregateParameter 
			Get
				If Me._TASACAMBIO_W Is Nothing Then
					Me._TASACAMBIO_W = TearOff.TASACAMBIO
				End If
				Return Me._TASACAMBIO_W
			End Get
		End Property

		Public ReadOnly Property REMISION() As AggregateParameter 
			Get
				If Me._REMISION_W Is Nothing Then
					Me._REMISION_W = TearOff.REMISION
				End If
				Return Me._REMISION_W
			End Get
		End Property

		Public ReadOnly Property ANTICIPO() As AggregateParameter 
			Get
				If Me._ANTICIPO_W Is Nothing Then
					Me._ANTICIPO_W = TearOff.ANTICIPO
				End If
				Return Me._ANTICIPO_W
			End Get
		End Property

		Public ReadOnly Property CPAGO() As AggregateParameter 
			Get
				If Me._CPAGO_W Is Nothing Then
					Me._CPAGO_W = TearOff.CPAGO
				End If
				Return Me._CPAGO_W
			End Get
		End Property

		Public ReadOnly Property DIRECCIONENTREGA() As AggregateParameter 
			Get
				If Me._DIRECCIONENTREGA_W Is Nothing Then
					Me._DIRECCIONENTREGA_W = TearOff.DIRECCIONENTREGA
				End If
				Return Me._DIRECCIONENTREGA_W
			End Get
		End Property

		Public ReadOnly Property SERIALES() As AggregateParameter 
			Get
				If Me._SERIALES_W Is Nothing Then
					Me._SERIALES_W = TearOff.SERIALES
				End If
				Return Me._SERIALES_W
			End Get
		End Property

		Public ReadOnly Property DOCUMENTO() As AggregateParameter 
			Get
				If Me._DOCUMENTO_W Is Nothing Then
					Me._DOCUMENTO_W = TearOff.DOCUMENTO
				End If
				Return Me._DOCUMENTO_W
			End Get
		End Property

		Public ReadOnly Property NUM_DOC_ESPERA() As AggregateParameter 
			Get
				If Me._NUM_DOC_ESPERA_W Is Nothing Then
					Me._NUM_DOC_ESPERA_W = TearOff.NUM_DOC_ESPERA
				End If
				Return Me._NUM_DOC_ESPERA_W
			End Get
		End Property

		Public ReadOnly Property ZONA() As AggregateParameter 
			Get
				If Me._ZONA_W Is Nothing Then
					Me._ZONA_W = TearOff.ZONA
				End If
				Return Me._ZONA_W
			End Get
		End Property

		Public ReadOnly Property DOMICILIO() As AggregateParameter 
			Get
				If Me._DOMICILIO_W Is Nothing Then
					Me._DOMICILIO_W = TearOff.DOMICILIO
				End If
				Return Me._DOMICILIO_W
			End Get
		End Property

		Public ReadOnly Property FORMAPAGO() As AggregateParameter 
			Get
				If Me._FORMAPAGO_W Is Nothing Then
					Me._FORMAPAGO_W = TearOff.FORMAPAGO
				End If
				Return Me._FORMAPAGO_W
			End Get
		End Property

		''' <summary>
		''' Configuring the cached PROPINA aggregate twice leaves only the second setting, because
		''' both reads return one object.
		''' </summary>
		Public ReadOnly Property PROPINA() As AggregateParameter 
			Get
				If Me._PROPINA_W Is Nothing Then
					Me._PROPINA_W = TearOff.PROPINA
				End If
				Return Me._PROPINA_W
			End Get
		End Property

		Public ReadOnly Property DEVUELTO() As AggregateParameter 
			Get
				If Me._DEVUELTO_W Is Nothing Then
					Me._DEVUELTO_W = TearOff.DEVUELTO
				End If
				Return Me._DEVUELTO_W
			End Get
		End Property

		Public ReadOnly Property RECIBIDO() As AggregateParameter 
			Get
				If Me._RECIBIDO_W Is Nothing Then
					Me._RECIBIDO_W = TearOff.RECIBIDO
				End If
				Return Me._RECIBIDO_W
			End Get
		End Property

		Public ReadOnly Property VALORDOMICILIO() As AggregateParameter 
			Get
				If Me._VALORDOMICILIO_W Is Nothing Then
					Me._VALORDOMICILIO_W = TearOff.VALORDOMICILIO
				End If
				Return Me._VALORDOMICILIO_W
			End Get
		End Property

		Public ReadOnly Property PROPINAEFECTIVO() As AggregateParameter 
			Get
				If Me._PROPINAEFECTIVO_W Is Nothing Then
					Me._PROPINAEFECTIVO_W = TearOff.PROPINAEFECTIVO
				End If
				Return Me._PROPINAEFECTIVO_W
			End Get
		End Property

		''' <summary>
		''' MESA is the last of the 53 cached aggregate properties. Each has a field and a reset
		''' line below.
		''' </summary>
		Public ReadOnly Property MESA() As AggregateParameter 
			Get
				If Me._MESA_W Is Nothing Then
					Me._MESA_W = TearOff.MESA
				End If
				Return Me._MESA_W
			End Get
		End Property

		
		''' <summary>
		''' One cached aggregate per column. Each field must also be cleared in
		''' AggregateClauseReset.
		''' </summary>
		Private _NUMERO_W	As AggregateParameter = Nothing
		''' <summary>
		''' Each field is written only by its property and by AggregateClauseReset.
		''' </summary>
		Private _MES_W	As AggregateParameter = Nothing
		Private _ANULADO_W	As AggregateParameter = Nothing
		Private _FECHA_W	As AggregateParameter = Nothing
		Private _NIT_W	As AggregateParameter = Nothing
		Private _VENCIMIENTO_W	As AggregateParameter = Nothing
		Private _VENDEDOR_W	As AggregateParameter = Nothing
		Private _TERMINAL_W	As AggregateParameter = Nothing
		Private _VALOR_W	As AggregateParameter = Nothing
		Private _DESCUENTO_W	As AggregateParameter = Nothing
		Private _CODIGORETENCION_W	As AggregateParameter = Nothing
		Private _RETEFUENTE_W	As AggregateParameter = Nothing
		Private _ANTICIPOIVA_W	As AggregateParameter = Nothing
		Private _IVA_W	As AggregateParameter = Nothing
		Private _BODEGA_W	As AggregateParameter = Nothing
		Private _ESPERA_W	As AggregateParameter = Nothing
		Private _IMPRESO_W	As AggregateParameter = Nothing
		Private _RETENCIONICA_W	As AggregateParameter = Nothing
		Private _FECHACREACION_W	As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W	As AggregateParameter = Nothing
		Private _TRASLADO_GM_W	As AggregateParameter = Nothing
		Private _PEDIDO_W	As AggregateParameter = Nothing
		Private _ORDENCOMPRA_W	As AggregateParameter = Nothing
		Private _ICOTERM_W	As AggregateParameter = Nothing
		Private _PUERTOEMBARQUE_W	As AggregateParameter = Nothing
		Private _PUERTOLLEGADA_W	As AggregateParameter = Nothing
		Private _OBSERVACIONES_W	As AggregateParameter = Nothing
		Private _OBSERVACIOND_W	As AggregateParameter = Nothing
		Private _OBSERVACIONT_W	As AggregateParameter = Nothing
		Private _OBSERVACIONC_W	As AggregateParameter = Nothing
		Private _OBSERVACION_W	As AggregateParameter = Nothing
		Private _PESONETO_W	As AggregateParameter = Nothing
		Private _PESOBRUTO_W	As AggregateParameter = Nothing
		Private _TOTALBULTOS_W	As AggregateParameter = Nothing
		Private _ORIGINARIA_W	As AggregateParameter = Nothing
		Private _PLAZO_W	As AggregateParameter = Nothing
		Private _TASACAMBIO_W	As AggregateParameter = Nothing
		Private _REMISION_W	As AggregateParameter = Nothing
		Private _ANTICIPO_W	As AggregateParameter = Nothing
		Private _CPAGO_W	As AggregateParameter = Nothing
		Private _DIRECCIONENTREGA_W	As AggregateParameter = Nothing
		Private _SERIALES_W	As AggregateParameter = Nothing
		Private _DOCUMENTO_W	As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W	As AggregateParameter = Nothing
		Private _ZONA_W	As AggregateParameter = Nothing
		Private _DOMICILIO_W	As AggregateParameter = Nothing
		Private _FORMAPAGO_W	As AggregateParameter = Nothing
		Private _PROPINA_W	As AggregateParameter = Nothing
		Private _DEVUELTO_W	As AggregateParameter = Nothing
		Private _RECIBIDO_W	As AggregateParameter = Nothing
		Private _VALORDOMICILIO_W	As AggregateParameter = Nothing
		Private _PROPINAEFECTIVO_W	As AggregateParameter = Nothing
		Private _MESA_W	As AggregateParameter = Nothing

		''' <summary>
		''' Same two-step reset as WhereClauseReset. The cached parameters are cleared so new ones
		''' are created, and the query's aggregate list is flushed so the old ones are not computed
		''' again. Doing only one of the two leaves the clause and the query out of step.
		''' </summary>
		Public Sub AggregateClauseReset()

		' Each line clears one of the fields above, in declaration order, which makes an omission
		' visible by comparison.
		_NUMERO_W	= Nothing
		_MES_W	= Nothing
		_ANULADO_W	= Nothing
		_FECHA_W	= Nothing
		_NIT_W	= Nothing
		_VENCIMIENTO_W	= Nothing
		_VENDEDOR_W	= Nothing
		_TERMINAL_W	= Nothing
		_VALOR_W	= Nothing
		_DESCUENTO_W	= Nothing
		_CODIGORETENCION_W	= Nothing
		_RETEFUENTE_W	= Nothing
		_ANTICIPOIVA_W	= Nothing
		_IVA_W	= Nothing
		_BODEGA_W	= Nothing
		_ESPERA_W	= Nothing
		_IMPRESO_W	= Nothing
		_RETENCIONICA_W	= Nothing
		_FECHACREACION_W	= Nothing
		_CLAVEUSUARIO_W	= Nothing
		_TRASLADO_GM_W	= Nothing
		_PEDIDO_W	= Nothing
		_ORDENCOMPRA_W	= Nothing
		_ICOTERM_W	= Nothing
		_PUERTOEMBARQUE_W	= Nothing
		_PUERTOLLEGADA_W	= Nothing
		_OBSERVACIONES_W	= Nothing
		_OBSERVACIOND_W	= Nothing
		_OBSERVACIONT_W	= Nothing
		_OBSERVACIONC_W	= Nothing
		_OBSERVACION_W	= Nothing
		_PESONETO_W	= Nothing
		_PESOBRUTO_W	= Nothing
		_TOTALBULTOS_W	= Nothing
		_ORIGINARIA_W	= Nothing
		_PLAZO_W	= Nothing
		_TASACAMBIO_W	= Nothing
		_REMISION_W	= Nothing
		_ANTICIPO_W	= Nothing
		_CPAGO_W	= Nothing
		_DIRECCIONENTREGA_W	= Nothing
		_SERIALES_W	= Nothing
		_DOCUMENTO_W	= Nothing
		_NUM_DOC_ESPERA_W	= Nothing
		_ZONA_W	= Nothing
		_DOMICILIO_W	= Nothing
		_FORMAPAGO_W	= Nothing
		_PROPINA_W	= Nothing
		_DEVUELTO_W	= Nothing
		_RECIBIDO_W	= Nothing
		_VALORDOMICILIO_W	= Nothing
		_PROPINAEFECTIVO_W	= Nothing
		_MESA_W	= Nothing
			' Runs after the fields are cleared, so nothing in this clause still points at the
			' flushed aggregates.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' The entity whose query receives every aggregate. It is set once in the constructor.
		''' </summary>
		Private _entity As BusinessEntity
		''' <summary>
		''' Kept across AggregateClauseReset, since it holds no aggregate state of its own.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter
    End Class	

    ''' <summary>
    ''' Same lifetime as Where: built on first access and kept until FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                ' Me ties the clause to this entity. FlushData sets _aggregateClause to Nothing,
                ' so the next read builds a fresh clause with empty caches.
                _aggregateClause = New AggregateClause(Me)
            End If

            Return _aggregateClause
        End Get
    End Property
    ''' <summary>
    ''' Nothing until first read, and again after FlushData.
    ''' </summary>
    Private _aggregateClause As AggregateClause = Nothing
#End Region	

	Public Overrides Sub AddNew()
		' This override only calls the base. Values for a new row, including the NUMERO key that
		' the insert command sends, are set after AddNew returns, through the typed or s_
		' properties.
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' The clause objects are dropped before the base flush, so the next access to Where or
	''' Aggregate builds fresh ones with empty caches. Without this, cached parameters from an
	''' earlier query would be handed out again on a flushed entity.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		' Only the clause objects are dropped here. This override does not call WhereClauseReset
		' or AggregateClauseReset, so it does not flush the query's lists itself.
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' LoadAll is not Overridable, unlike LoadByPrimaryKey. A subclass can shadow it but not
	''' override it.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' No parameters are sent, so no filter is applied here. Every row the procedure returns is
		' loaded.
		Dim parameters As ListDictionary = Nothing
		
    

		' SchemaStoredProcedure and the procedure name are placed inside one pair of square
		' brackets, so the whole string is quoted as a single identifier. Whatever
		' SchemaStoredProcedure holds has to be valid inside those brackets. Every procedure call
		' in this class uses the same naming.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASLoadAll]", parameters, CommandType.StoredProcedure)

		
	End Function

	''' <summary>
	''' NUMERO is the only key column, and this load sends nothing else. The value goes as a char of
	''' length 12. A longer value is cut to 12 characters, and a shorter one is compared under SQL
	''' Server's fixed-length char rules, where trailing spaces are ignored. The result is whatever
	''' LoadFromSql reports.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal NUMERO As String) As Boolean

		' The ListDictionary holds one entry, and its enumeration follows insertion order.
		Dim parameters As ListDictionary = New ListDictionary()
		' The SqlParameter object is the dictionary key and the text is its value. A fresh
		' parameter from Parameters.NUMERO is used, so this load shares no parameter with any
		' command.
		parameters.Add(_TBLFACTURAS.Parameters.NUMERO, NUMERO)

		
		' Only the key parameter is sent, so anything set on Where or Aggregate plays no part in
		' this load.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Name, SQL type and size of each stored-procedure parameter. For string types the size is the
	''' longest value sent, and ADO.NET cuts longer text to that length without an error: a
	''' 25-character NIT reaches the database as its first 20 characters. For Int and DateTime a
	''' size of 0 has no effect because those types have a fixed width. Keep the sizes in step with
	''' the table when a column changes.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' A new SqlParameter is made on every read, and that is required. ADO.NET lets one
		''' SqlParameter belong to only one parameter collection, so a shared instance would fail
		''' the second time it was added to a command. Each command and each load therefore gets its
		''' own parameter with no values left over from earlier use.
		''' </summary>
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				' NUMERO is the only Char parameter; every other text parameter is VarChar. If the
				' column is char(12) as well, values read back are padded with spaces to 12
				' characters, so "F100" returns with eight trailing spaces. Trim before comparing
				' in .NET code.
				Return New SqlParameter("@NUMERO", SqlDbType.Char, 12)
			End Get
		End Property
		
		''' <summary>
		''' Parameters is Protected, so only this class and its subclasses can build these. Code
		''' outside reaches filters through Where and Aggregate, which use these declarations
		''' internally.
		''' </summary>
		Public Shared ReadOnly Property MES As SqlParameter
			Get
				' MES is text, so filters on it compare characters, not numbers or dates.
				Return New SqlParameter("@MES", SqlDbType.VarChar, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property ANULADO As SqlParameter
			Get
				' Int with size 0. The size is ignored for fixed-width types, and the Integer
				' property keeps values within Int32 before they reach here.
				Return New SqlParameter("@ANULADO", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' SqlDbType.DateTime cannot hold values before the start of the SQL Server datetime range.
		''' DateTime.MinValue, or any default DateTime, sent here raises an overflow error on save
		''' instead of being stored. Use s_FECHA with an empty string when there is no date. The
		''' same applies to VENCIMIENTO and FECHACREACION.
		''' </summary>
		Public Shared ReadOnly Property FECHA As SqlParameter
			Get
				' Size 0 is ignored for DateTime. A null FECHA in the row goes to the procedure as
				' SQL NULL.
				Return New SqlParameter("@FECHA", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 20. A NIT longer than that reaches the procedure shortened, as the class comment
		''' describes.
		''' </summary>
		Public Shared ReadOnly Property NIT As SqlParameter
			Get
				Return New SqlParameter("@NIT", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' DateTime, the same range limits as FECHA apply on save.
		''' </summary>
		Public Shared ReadOnly Property VENCIMIENTO As SqlParameter
			Get
				Return New SqlParameter("@VENCIMIENTO", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 4: a value "12345" is sent as "1234".
		''' </summary>
		Public Shared ReadOnly Property VENDEDOR As SqlParameter
			Get
				Return New SqlParameter("@VENDEDOR", SqlDbType.VarChar, 4)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 3: "T001" is sent as "T00".
		''' </summary>
		Public Shared ReadOnly Property TERMINAL As SqlParameter
			Get
				Return New SqlParameter("@TERMINAL", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		''' <summary>
		''' Decimal with no precision or scale set, so SqlClient derives them from each value:
		''' 1234.50 goes out with precision 6 and scale 2. The procedure's own declared type then
		''' decides any rounding or overflow.
		''' </summary>
		Public Shared ReadOnly Property VALOR As SqlParameter
			Get
				Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal with inferred precision and scale. For example, 12.5 goes out with precision 3
		''' and scale 1.
		''' </summary>
		Public Shared ReadOnly Property DESCUENTO As SqlParameter
			Get
				Return New SqlParameter("@DESCUENTO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 2: "ABC" is sent as "AB".
		''' </summary>
		Public Shared ReadOnly Property CODIGORETENCION As SqlParameter
			Get
				Return New SqlParameter("@CODIGORETENCION", SqlDbType.VarChar, 2)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, with precision and scale inferred per value like VALOR.
		''' </summary>
		Public Shared ReadOnly Property RETEFUENTE As SqlParameter
			Get
				Return New SqlParameter("@RETEFUENTE", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, inferred per value.
		''' </summary>
		Public Shared ReadOnly Property ANTICIPOIVA As SqlParameter
			Get
				Return New SqlParameter("@ANTICIPOIVA", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, inferred per value. A value of 190.00 goes out with scale 2, and 190 with scale
		''' 0, so both arrive as the same number.
		''' </summary>
		Public Shared ReadOnly Property IVA As SqlParameter
			Get
				Return New SqlParameter("@IVA", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 3, so any value longer than three characters is cut.
		''' </summary>
		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				Return New SqlParameter("@BODEGA", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		''' <summary>
		''' Int, size ignored.
		''' </summary>
		Public Shared ReadOnly Property ESPERA As SqlParameter
			Get
				Return New SqlParameter("@ESPERA", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' Int, size ignored.
		''' </summary>
		Public Shared ReadOnly Property IMPRESO As SqlParameter
			Get
				Return New SqlParameter("@IMPRESO", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, inferred per value.
		''' </summary>
		Public Shared ReadOnly Property RETENCIONICA As SqlParameter
			Get
				Return New SqlParameter("@RETENCIONICA", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' DateTime, with the same range limits as FECHA on save.
		''' </summary>
		Public Shared ReadOnly Property FECHACREACION As SqlParameter
			Get
				Return New SqlParameter("@FECHACREACION", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 8: a nine-character value loses its last character.
		''' </summary>
		Public Shared ReadOnly Property CLAVEUSUARIO As SqlParameter
			Get
				Return New SqlParameter("@CLAVEUSUARIO", SqlDbType.VarChar, 8)
			End Get
		End Property
		
		''' <summary>
		''' Int, size ignored.
		''' </summary>
		Public Shared ReadOnly Property TRASLADO_GM As SqlParameter
			Get
				Return New SqlParameter("@TRASLADO_GM", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 12. It matches NUMERO's width but has no fixed-length padding.
		''' </summary>
		Public Shared ReadOnly Property PEDIDO As SqlParameter
			Get
				Return New SqlParameter("@PEDIDO", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 30.
		''' </summary>
		Public Shared ReadOnly Property ORDENCOMPRA As SqlParameter
			Get
				Return New SqlParameter("@ORDENCOMPRA", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 20, the same width as NIT.
		''' </summary>
		Public Shared ReadOnly Property ICOTERM As SqlParameter
			Get
				Return New SqlParameter("@ICOTERM", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 15, shared with PUERTOLLEGADA.
		''' </summary>
		Public Shared ReadOnly Property PUERTOEMBARQUE As SqlParameter
			Get
				Return New SqlParameter("@PUERTOEMBARQUE", SqlDbType.VarChar, 15)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 15.
		''' </summary>
		Public Shared ReadOnly Property PUERTOLLEGADA As SqlParameter
			Get
				Return New SqlParameter("@PUERTOLLEGADA", SqlDbType.VarChar, 15)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 98: text of 120 characters reaches the procedure as its first 98.
		''' </summary>
		Public Shared ReadOnly Property OBSERVACIONES As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONES", SqlDbType.VarChar, 98)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 150, the widest text declaration in the class.
		''' </summary>
		Public Shared ReadOnly Property OBSERVACIOND As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIOND", SqlDbType.VarChar, 150)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 98.
		''' </summary>
		Public Shared ReadOnly Property OBSERVACIONT As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONT", SqlDbType.VarChar, 98)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 98.
		''' </summary>
		Public Shared ReadOnly Property OBSERVACIONC As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACIONC", SqlDbType.VarChar, 98)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 70, narrower than the other OBSERVACION columns.
		''' </summary>
		Public Shared ReadOnly Property OBSERVACION As SqlParameter
			Get
				Return New SqlParameter("@OBSERVACION", SqlDbType.VarChar, 70)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, inferred per value.
		''' </summary>
		Public Shared ReadOnly Property PESONETO As SqlParameter
			Get
				Return New SqlParameter("@PESONETO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, inferred per value.
		''' </summary>
		Public Shared ReadOnly Property PESOBRUTO As SqlParameter
			Get
				Return New SqlParameter("@PESOBRUTO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, not Int, so fractional counts pass through unchanged.
		''' </summary>
		Public Shared ReadOnly Property TOTALBULTOS As SqlParameter
			Get
				Return New SqlParameter("@TOTALBULTOS", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Int, size ignored.
		''' </summary>
		Public Shared ReadOnly Property ORIGINARIA As SqlParameter
			Get
				Return New SqlParameter("@ORIGINARIA", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, so a value such as 30.5 is sent with scale 1.
		''' </summary>
		Public Shared ReadOnly Property PLAZO As SqlParameter
			Get
				Return New SqlParameter("@PLAZO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal with inferred scale. A rate with four decimals, such as 3900.1234, goes out with
		''' precision 8 and scale 4.
		''' </summary>
		Public Shared ReadOnly Property TASACAMBIO As SqlParameter
			Get
				Return New SqlParameter("@TASACAMBIO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 50.
		''' </summary>
		Public Shared ReadOnly Property REMISION As SqlParameter
			Get
				Return New SqlParameter("@REMISION", SqlDbType.VarChar, 50)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, inferred per value.
		''' </summary>
		Public Shared ReadOnly Property ANTICIPO As SqlParameter
			Get
				Return New SqlParameter("@ANTICIPO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Int, size ignored.
		''' </summary>
		Public Shared ReadOnly Property CPAGO As SqlParameter
			Get
				Return New SqlParameter("@CPAGO", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 30.
		''' </summary>
		Public Shared ReadOnly Property DIRECCIONENTREGA As SqlParameter
			Get
				Return New SqlParameter("@DIRECCIONENTREGA", SqlDbType.VarChar, 30)
			End Get
		End Property
		
		''' <summary>
		''' Int, size ignored.
		''' </summary>
		Public Shared ReadOnly Property SERIALES As SqlParameter
			Get
				Return New SqlParameter("@SERIALES", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 12.
		''' </summary>
		Public Shared ReadOnly Property DOCUMENTO As SqlParameter
			Get
				Return New SqlParameter("@DOCUMENTO", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 12, the same width as DOCUMENTO.
		''' </summary>
		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 3.
		''' </summary>
		Public Shared ReadOnly Property ZONA As SqlParameter
			Get
				Return New SqlParameter("@ZONA", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 6.
		''' </summary>
		Public Shared ReadOnly Property DOMICILIO As SqlParameter
			Get
				Return New SqlParameter("@DOMICILIO", SqlDbType.VarChar, 6)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 2.
		''' </summary>
		Public Shared ReadOnly Property FORMAPAGO As SqlParameter
			Get
				Return New SqlParameter("@FORMAPAGO", SqlDbType.VarChar, 2)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, inferred per value.
		''' </summary>
		Public Shared ReadOnly Property PROPINA As SqlParameter
			Get
				Return New SqlParameter("@PROPINA", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, inferred per value.
		''' </summary>
		Public Shared ReadOnly Property DEVUELTO As SqlParameter
			Get
				Return New SqlParameter("@DEVUELTO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, inferred per value.
		''' </summary>
		Public Shared ReadOnly Property RECIBIDO As SqlParameter
			Get
				Return New SqlParameter("@RECIBIDO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Decimal, inferred per value.
		''' </summary>
		Public Shared ReadOnly Property VALORDOMICILIO As SqlParameter
			Get
				Return New SqlParameter("@VALORDOMICILIO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' Int, unlike PROPINA, which is Decimal.
		''' </summary>
		Public Shared ReadOnly Property PROPINAEFECTIVO As SqlParameter
			Get
				Return New SqlParameter("@PROPINAEFECTIVO", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' VarChar 6, the same as MES and DOMICILIO.
		''' </summary>
		Public Shared ReadOnly Property MESA As SqlParameter
			Get
				Return New SqlParameter("@MESA", SqlDbType.VarChar, 6)
			End Get
		End Property
		
	End Class
	#End Region	
	
	#Region "ColumnNames"
	''' <summary>
	''' Database column names. They are used for the row lookups in every property and as
	''' SourceColumn in CreateParameters, so each must match its column exactly.
	''' </summary>
	Public class ColumnNames
		
		''' <summary>
		''' Each constant is the literal column name, used as the key for the DataRow reads and
		''' writes in the typed properties, so a typo here surfaces only at run time.
		''' </summary>
		Public Const NUMERO As String = "NUMERO" 
		Public Const MES As String = "MES" 
		Public Const ANULADO As String = "ANULADO" 
		Public Const FECHA As String = "FECHA" 
		Public Const NIT As String = "NIT" 
		Public Const VENCIMIENTO As String = "VENCIMIENTO" 
		Public Const VENDEDOR As String = "VENDEDOR" 
		Public Const TERMINAL As String = "TERMINAL" 
		Public Const VALOR As String = "VALOR" 
		Public Const DESCUENTO As String = "DESCUENTO" 
		Public Const CODIGORETENCION As String = "CODIGORETENCION" 
		Public Const RETEFUENTE As String = "RETEFUENTE" 
		Public Const ANTICIPOIVA As String = "ANTICIPOIVA" 
		Public Const IVA As String = "IVA" 
		Public Const BODEGA As String = "BODEGA" 
		Public Const ESPERA As String = "ESPERA" 
		Public Const IMPRESO As String = "IMPRESO" 
		Public Const RETENCIONICA As String = "RETENCIONICA" 
		Public Const FECHACREACION As String = "FECHACREACION" 
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO" 
		Public Const TRASLADO_GM As String = "TRASLADO_GM" 
		Public Const PEDIDO As String = "PEDIDO" 
		Public Const ORDENCOMPRA As String = "ORDENCOMPRA" 
		Public Const ICOTERM As String = "ICOTERM" 
		Public Const PUERTOEMBARQUE As String = "PUERTOEMBARQUE" 
		Public Const PUERTOLLEGADA As String = "PUERTOLLEGADA" 
		Public Const OBSERVACIONES As String = "OBSERVACIONES" 
		Public Const OBSERVACIOND As String = "OBSERVACIOND" 
		Public Const OBSERVACIONT As String = "OBSERVACIONT" 
		Public Const OBSERVACIONC As String = "OBSERVACIONC" 
		Public Const OBSERVACION As String = "OBSERVACION" 
		Public Const PESONETO As String = "PESONETO" 
		Public Const PESOBRUTO As String = "PESOBRUTO" 
		Public Const TOTALBULTOS As String = "TOTALBULTOS" 
		Public Const ORIGINARIA As String = "ORIGINARIA" 
		Public Const PLAZO As String = "PLAZO" 
		Public Const TASACAMBIO As String = "TASACAMBIO" 
		Public Const REMISION As String = "REMISION" 
		Public Const ANTICIPO As String = "ANTICIPO" 
		Public Const CPAGO As String = "CPAGO" 
		Public Const DIRECCIONENTREGA As String = "DIRECCIONENTREGA" 
		Public Const SERIALES As String = "SERIALES" 
		Public Const DOCUMENTO As String = "DOCUMENTO" 
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA" 
		Public Const ZONA As String = "ZONA" 
		Public Const DOMICILIO As String = "DOMICILIO" 
		Public Const FORMAPAGO As String = "FORMAPAGO" 
		Public Const PROPINA As String = "PROPINA" 
		Public Const DEVUELTO As String = "DEVUELTO" 
		Public Const RECIBIDO As String = "RECIBIDO" 
		Public Const VALORDOMICILIO As String = "VALORDOMICILIO" 
		Public Const PROPINAEFECTIVO As String = "PROPINAEFECTIVO" 
		''' <summary>
		''' MESA closes the list of 53. The order here follows Parameters and CreateParameters,
		''' which makes the three lists easy to compare.
		''' </summary>
		Public Const MESA As String = "MESA" 

		''' <summary>
		''' Nothing until the first ToPropertyName call fills it. It is shared by all instances.
		''' </summary>
		Shared Private ht As Hashtable = Nothing 
		
		''' <summary>
		''' Builds the map on first use and keeps it for the life of the process. Lookups are
		''' case-sensitive, as with any default Hashtable, so "numero" is not found. An unknown name
		''' returns Nothing rather than raising an error, and callers must check for that.
		''' </summary>
		Public Shared Function ToPropertyName(ByVal columnName As String) As String
			If ht Is Nothing Then
				ht = new Hashtable
				' Inside ColumnNames the bare name NUMERO resolves to ColumnNames.NUMERO, so the
				' keys are column names and the values come from PropertyNames.
				ht(NUMERO) = _TBLFACTURAS.PropertyNames.NUMERO
				ht(MES) = _TBLFACTURAS.PropertyNames.MES
				ht(ANULADO) = _TBLFACTURAS.PropertyNames.ANULADO
				ht(FECHA) = _TBLFACTURAS.PropertyNames.FECHA
				ht(NIT) = _TBLFACTURAS.PropertyNames.NIT
				ht(VENCIMIENTO) = _TBLFACTURAS.PropertyNames.VENCIMIENTO
				ht(VENDEDOR) = _TBLFACTURAS.PropertyNames.VENDEDOR
				ht(TERMINAL) = _TBLFACTURAS.PropertyNames.TERMINAL
				ht(VALOR) = _TBLFACTURAS.PropertyNames.VALOR
				ht(DESCUENTO) = _TBLFACTURAS.PropertyNames.DESCUENTO
				ht(CODIGORETENCION) = _TBLFACTURAS.PropertyNames.CODIGORETENCION
				ht(RETEFUENTE) = _TBLFACTURAS.PropertyNames.RETEFUENTE
				ht(ANTICIPOIVA) = _TBLFACTURAS.PropertyNames.ANTICIPOIVA
				ht(IVA) = _TBLFACTURAS.PropertyNames.IVA
				ht(BODEGA) = _TBLFACTURAS.PropertyNames.BODEGA
				ht(ESPERA) = _TBLFACTURAS.PropertyNames.ESPERA
				ht(IMPRESO) = _TBLFACTURAS.PropertyNames.IMPRESO
				ht(RETENCIONICA) = _TBLFACTURAS.PropertyNames.RETENCIONICA
				ht(FECHACREACION) = _TBLFACTURAS.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _TBLFACTURAS.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_GM) = _TBLFACTURAS.PropertyNames.TRASLADO_GM
				ht(PEDIDO) = _TBLFACTURAS.PropertyNames.PEDIDO
				ht(ORDENCOMPRA) = _TBLFACTURAS.PropertyNames.ORDENCOMPRA
				ht(ICOTERM) = _TBLFACTURAS.PropertyNames.ICOTERM
				ht(PUERTOEMBARQUE) = _TBLFACTURAS.PropertyNames.PUERTOEMBARQUE
				ht(PUERTOLLEGADA) = _TBLFACTURAS.PropertyNames.PUERTOLLEGADA
				ht(OBSERVACIONES) = _TBLFACTURAS.PropertyNames.OBSERVACIONES
				ht(OBSERVACIOND) = _TBLFACTURAS.PropertyNames.OBSERVACIOND
				ht(OBSERVACIONT) = _TBLFACTURAS.PropertyNames.OBSERVACIONT
				ht(OBSERVACIONC) = _TBLFACTURAS.PropertyNames.OBSERVACIONC
				ht(OBSERVACION) = _TBLFACTURAS.PropertyNames.OBSERVACION
				ht(PESONETO) = _TBLFACTURAS.PropertyNames.PESONETO
				ht(PESOBRUTO) = _TBLFACTURAS.PropertyNames.PESOBRUTO
				ht(TOTALBULTOS) = _TBLFACTURAS.PropertyNames.TOTALBULTOS
				ht(ORIGINARIA) = _TBLFACTURAS.PropertyNames.ORIGINARIA
				ht(PLAZO) = _TBLFACTURAS.PropertyNames.PLAZO
				ht(TASACAMBIO) = _TBLFACTURAS.PropertyNames.TASACAMBIO
				ht(REMISION) = _TBLFACTURAS.PropertyNames.REMISION
				ht(ANTICIPO) = _TBLFACTURAS.PropertyNames.ANTICIPO
				ht(CPAGO) = _TBLFACTURAS.PropertyNames.CPAGO
				ht(DIRECCIONENTREGA) = _TBLFACTURAS.PropertyNames.DIRECCIONENTREGA
				ht(SERIALES) = _TBLFACTURAS.PropertyNames.SERIALES
				ht(DOCUMENTO) = _TBLFACTURAS.PropertyNames.DOCUMENTO
				ht(NUM_DOC_ESPERA) = _TBLFACTURAS.PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = _TBLFACTURAS.PropertyNames.ZONA
				ht(DOMICILIO) = _TBLFACTURAS.PropertyNames.DOMICILIO
				ht(FORMAPAGO) = _TBLFACTURAS.PropertyNames.FORMAPAGO
				ht(PROPINA) = _TBLFACTURAS.PropertyNames.PROPINA
				ht(DEVUELTO) = _TBLFACTURAS.PropertyNames.DEVUELTO
				ht(RECIBIDO) = _TBLFACTURAS.PropertyNames.RECIBIDO
				ht(VALORDOMICILIO) = _TBLFACTURAS.PropertyNames.VALORDOMICILIO
				ht(PROPINAEFECTIVO) = _TBLFACTURAS.PropertyNames.PROPINAEFECTIVO
				' The map is assigned to ht before it is filled, so another caller that reads it
				' during this block could see a partly built table.
				ht(MESA) = _TBLFACTURAS.PropertyNames.MESA
			End If
			' CType of a missing Hashtable entry gives Nothing, not an exception.
			Return CType(ht(columnName), String)
		End Function
		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Names of the typed properties. They equal the column names today. Code that needs a property
	''' name should still use this class, since nothing enforces that equality.
	''' </summary>
	Public class PropertyNames
		
		Public Const NUMERO As String = "NUMERO"
		Public Const MES As String = "MES"
		Public Const ANULADO As String = "ANULADO"
		Public Const FECHA As String = "FECHA"
		Public Const NIT As String = "NIT"
		Public Const VENCIMIENTO As String = "VENCIMIENTO"
		Public Const VENDEDOR As String = "VENDEDOR"
		Public Const TERMINAL As String = "TERMINAL"
		Public Const VALOR As String = "VALOR"
		Public Const DESCUENTO As String = "DESCUENTO"
		Public Const CODIGORETENCION As String = "CODIGORETENCION"
		Public Const RETEFUENTE As String = "RETEFUENTE"
		Public Const ANTICIPOIVA As String = "ANTICIPOIVA"
		Public Const IVA As String = "IVA"
		Public Const BODEGA As String = "BODEGA"
		Public Const ESPERA As String = "ESPERA"
		Public Const IMPRESO As String = "IMPRESO"
		Public Const RETENCIONICA As String = "RETENCIONICA"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_GM As String = "TRASLADO_GM"
		Public Const PEDIDO As String = "PEDIDO"
		Public Const ORDENCOMPRA As String = "ORDENCOMPRA"
		Public Const ICOTERM As String = "ICOTERM"
		Public Const PUERTOEMBARQUE As String = "PUERTOEMBARQUE"
		Public Const PUERTOLLEGADA As String = "PUERTOLLEGADA"
		Public Const OBSERVACIONES As String = "OBSERVACIONES"
		Public Const OBSERVACIOND As String = "OBSERVACIOND"
		Public Const OBSERVACIONT As String = "OBSERVACIONT"
		Public Const OBSERVACIONC As String = "OBSERVACIONC"
		Public Const OBSERVACION As String = "OBSERVACION"
		Public Const PESONETO As String = "PESONETO"
		Public Const PESOBRUTO As String = "PESOBRUTO"
		Public Const TOTALBULTOS As String = "TOTALBULTOS"
		Public Const ORIGINARIA As String = "ORIGINARIA"
		Public Const PLAZO As String = "PLAZO"
		Public Const TASACAMBIO As String = "TASACAMBIO"
		Public Const REMISION As String = "REMISION"
		Public Const ANTICIPO As String = "ANTICIPO"
		Public Const CPAGO As String = "CPAGO"
		Public Const DIRECCIONENTREGA As String = "DIRECCIONENTREGA"
		Public Const SERIALES As String = "SERIALES"
		Public Const DOCUMENTO As String = "DOCUMENTO"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const DOMICILIO As String = "DOMICILIO"
		Public Const FORMAPAGO As String = "FORMAPAGO"
		Public Const PROPINA As String = "PROPINA"
		Public Const DEVUELTO As String = "DEVUELTO"
		Public Const RECIBIDO As String = "RECIBIDO"
		Public Const VALORDOMICILIO As String = "VALORDOMICILIO"
		Public Const PROPINAEFECTIVO As String = "PROPINAEFECTIVO"
		Public Const MESA As String = "MESA"

		''' <summary>
		''' This field is separate from ColumnNames.ht despite the same name, since each class has
		''' its own shared field.
		''' </summary>
		Shared Private ht As Hashtable = Nothing 

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName, with the same first-use build, case-sensitive
		''' lookup and Nothing for an unknown name. Every entry currently maps a name to itself
		''' because the column and property names are equal. If either side is renamed, both maps
		''' must change together.
		''' </summary>
		Public Shared Function ToColumnName(ByVal propertyName As String) As String
			If ht Is Nothing Then
			  ht = new Hashtable
			  ' Here the bare name NUMERO resolves to PropertyNames.NUMERO, so the keys are
			  ' property names and the values are column names, the reverse of ColumnNames.
			  ht(NUMERO) = _TBLFACTURAS.ColumnNames.NUMERO
			  ht(MES) = _TBLFACTURAS.ColumnNames.MES
			  ht(ANULADO) = _TBLFACTURAS.ColumnNames.ANULADO
			  ht(FECHA) = _TBLFACTURAS.ColumnNames.FECHA
			  ht(NIT) = _TBLFACTURAS.ColumnNames.NIT
			  ht(VENCIMIENTO) = _TBLFACTURAS.ColumnNames.VENCIMIENTO
			  ht(VENDEDOR) = _TBLFACTURAS.ColumnNames.VENDEDOR
			  ht(TERMINAL) = _TBLFACTURAS.ColumnNames.TERMINAL
			  ht(VALOR) = _TBLFACTURAS.ColumnNames.VALOR
			  ht(DESCUENTO) = _TBLFACTURAS.ColumnNames.DESCUENTO
			  ht(CODIGORETENCION) = _TBLFACTURAS.ColumnNames.CODIGORETENCION
			  ht(RETEFUENTE) = _TBLFACTURAS.ColumnNames.RETEFUENTE
			  ht(ANTICIPOIVA) = _TBLFACTURAS.ColumnNames.ANTICIPOIVA
			  ht(IVA) = _TBLFACTURAS.ColumnNames.IVA
			  ht(BODEGA) = _TBLFACTURAS.ColumnNames.BODEGA
			  ht(ESPERA) = _TBLFACTURAS.ColumnNames.ESPERA
			  ht(IMPRESO) = _TBLFACTURAS.ColumnNames.IMPRESO
			  ht(RETENCIONICA) = _TBLFACTURAS.ColumnNames.RETENCIONICA
			  ht(FECHACREACION) = _TBLFACTURAS.ColumnNames.FECHACREACION
			  ht(CLAVEUSUARIO) = _TBLFACTURAS.ColumnNames.CLAVEUSUARIO
			  ht(TRASLADO_GM) = _TBLFACTURAS.ColumnNames.TRASLADO_GM
			  ht(PEDIDO) = _TBLFACTURAS.ColumnNames.PEDIDO
			  ht(ORDENCOMPRA) = _TBLFACTURAS.ColumnNames.ORDENCOMPRA
			  ht(ICOTERM) = _TBLFACTURAS.ColumnNames.ICOTERM
			  ht(PUERTOEMBARQUE) = _TBLFACTURAS.ColumnNames.PUERTOEMBARQUE
			  ht(PUERTOLLEGADA) = _TBLFACTURAS.ColumnNames.PUERTOLLEGADA
			  ht(OBSERVACIONES) = _TBLFACTURAS.ColumnNames.OBSERVACIONES
			  ht(OBSERVACIOND) = _TBLFACTURAS.ColumnNames.OBSERVACIOND
			  ht(OBSERVACIONT) = _TBLFACTURAS.ColumnNames.OBSERVACIONT
			  ht(OBSERVACIONC) = _TBLFACTURAS.ColumnNames.OBSERVACIONC
			  ht(OBSERVACION) = _TBLFACTURAS.ColumnNames.OBSERVACION
			  ht(PESONETO) = _TBLFACTURAS.ColumnNames.PESONETO
			  ht(PESOBRUTO) = _TBLFACTURAS.ColumnNames.PESOBRUTO
			  ht(TOTALBULTOS) = _TBLFACTURAS.ColumnNames.TOTALBULTOS
			  ht(ORIGINARIA) = _TBLFACTURAS.ColumnNames.ORIGINARIA
			  ht(PLAZO) = _TBLFACTURAS.ColumnNames.PLAZO
			  ht(TASACAMBIO) = _TBLFACTURAS.ColumnNames.TASACAMBIO
			  ht(REMISION) = _TBLFACTURAS.ColumnNames.REMISION
			  ht(ANTICIPO) = _TBLFACTURAS.ColumnNames.ANTICIPO
			  ht(CPAGO) = _TBLFACTURAS.ColumnNames.CPAGO
			  ht(DIRECCIONENTREGA) = _TBLFACTURAS.ColumnNames.DIRECCIONENTREGA
			  ht(SERIALES) = _TBLFACTURAS.ColumnNames.SERIALES
			  ht(DOCUMENTO) = _TBLFACTURAS.ColumnNames.DOCUMENTO
			  ht(NUM_DOC_ESPERA) = _TBLFACTURAS.ColumnNames.NUM_DOC_ESPERA
			  ht(ZONA) = _TBLFACTURAS.ColumnNames.ZONA
			  ht(DOMICILIO) = _TBLFACTURAS.ColumnNames.DOMICILIO
			  ht(FORMAPAGO) = _TBLFACTURAS.ColumnNames.FORMAPAGO
			  ht(PROPINA) = _TBLFACTURAS.ColumnNames.PROPINA
			  ht(DEVUELTO) = _TBLFACTURAS.ColumnNames.DEVUELTO
			  ht(RECIBIDO) = _TBLFACTURAS.ColumnNames.RECIBIDO
			  ht(VALORDOMICILIO) = _TBLFACTURAS.ColumnNames.VALORDOMICILIO
			  ht(PROPINAEFECTIVO) = _TBLFACTURAS.ColumnNames.PROPINAEFECTIVO
			  ht(MESA) = _TBLFACTURAS.ColumnNames.MESA
			End If
			' An unknown property name, or one in different case, returns Nothing.
			Return CType(ht(propertyName), String)
		End Function

	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ text properties. Each value is the s_ prefix plus the column name. It must
	''' match the property it names exactly, because it is only a string.
	''' </summary>
	Public class StringPropertyNames
		
		''' <summary>
		''' Nothing in this class reads these constants. A renamed s_ property still compiles with a
		''' stale constant here, so the two have to be changed together.
		''' </summary>
		Public Const NUMERO As String = "s_NUMERO"
		Public Const MES As String = "s_MES"
		Public Const ANULADO As String = "s_ANULADO"
		Public Const FECHA As String = "s_FECHA"
		Public Const NIT As String = "s_NIT"
		Public Const VENCIMIENTO As String = "s_VENCIMIENTO"
		Public Const VENDEDOR As String = "s_VENDEDOR"
		Public Const TERMINAL As String = "s_TERMINAL"
		Public Const VALOR As String = "s_VALOR"
		Public Const DESCUENTO As String = "s_DESCUENTO"
		Public Const CODIGORETENCION As String = "s_CODIGORETENCION"
		Public Const RETEFUENTE As String = "s_RETEFUENTE"
		Public Const ANTICIPOIVA As String = "s_ANTICIPOIVA"
		Public Const IVA As String = "s_IVA"
		Public Const BODEGA As String = "s_BODEGA"
		Public Const ESPERA As String = "s_ESPERA"
		Public Const IMPRESO As String = "s_IMPRESO"
		Public Const RETENCIONICA As String = "s_RETENCIONICA"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_GM As String = "s_TRASLADO_GM"
		Public Const PEDIDO As String = "s_PEDIDO"
		Public Const ORDENCOMPRA As String = "s_ORDENCOMPRA"
		Public Const ICOTERM As String = "s_ICOTERM"
		Public Const PUERTOEMBARQUE As String = "s_PUERTOEMBARQUE"
		Public Const PUERTOLLEGADA As String = "s_PUERTOLLEGADA"
		Public Const OBSERVACIONES As String = "s_OBSERVACIONES"
		Public Const OBSERVACIOND As String = "s_OBSERVACIOND"
		Public Const OBSERVACIONT As String = "s_OBSERVACIONT"
		Public Const OBSERVACIONC As String = "s_OBSERVACIONC"
		Public Const OBSERVACION As String = "s_OBSERVACION"
		Public Const PESONETO As String = "s_PESONETO"
		Public Const PESOBRUTO As String = "s_PESOBRUTO"
		Public Const TOTALBULTOS As String = "s_TOTALBULTOS"
		Public Const ORIGINARIA As String = "s_ORIGINARIA"
		Public Const PLAZO As String = "s_PLAZO"
		Public Const TASACAMBIO As String = "s_TASACAMBIO"
		Public Const REMISION As String = "s_REMISION"
		Public Const ANTICIPO As String = "s_ANTICIPO"
		Public Const CPAGO As String = "s_CPAGO"
		Public Const DIRECCIONENTREGA As String = "s_DIRECCIONENTREGA"
		Public Const SERIALES As String = "s_SERIALES"
		Public Const DOCUMENTO As String = "s_DOCUMENTO"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"
		Public Const DOMICILIO As String = "s_DOMICILIO"
		Public Const FORMAPAGO As String = "s_FORMAPAGO"
		Public Const PROPINA As String = "s_PROPINA"
		Public Const DEVUELTO As String = "s_DEVUELTO"
		Public Const RECIBIDO As String = "s_RECIBIDO"
		Public Const VALORDOMICILIO As String = "s_VALORDOMICILIO"
		Public Const PROPINAEFECTIVO As String = "s_PROPINAEFECTIVO"
		Public Const MESA As String = "s_MESA"

	End Class
	#End Region		
	
	''' <summary>
	''' Typed access to the key. Read s_NUMERO or check IsColumnNull when the column may be null,
	''' since s_NUMERO turns null into an empty string.
	''' </summary>
	Public Overridable Property NUMERO As String
		Get
			Return Me.GetString(ColumnNames.NUMERO)
		End Get
		Set(ByVal Value As String)
			' SetString changes only the in-memory row. The database sees the new key on the next
			' save, where the update procedure receives it as the current NUMERO.
			Me.SetString(ColumnNames.NUMERO, Value)
		End Set
	End Property

	''' <summary>
	''' GetString reads the MES column of the current row as text, with no trimming or conversion.
	''' </summary>
	Public Overridable Property MES As String
		Get
			Return Me.GetString(ColumnNames.MES)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.MES, Value)
		End Set
	End Property

	''' <summary>
	''' Held as Integer, so this property cannot express null. Use s_ANULADO, which reads null as an
	''' empty string and writes an empty string back as null.
	''' </summary>
	Public Overridable Property ANULADO As Integer
		Get
			Return Me.GetInteger(ColumnNames.ANULADO)
		End Get
		Set(ByVal Value As Integer)
			Me.SetInteger(ColumnNames.ANULADO, Value)
		End Set
	End Property

	''' <summary>
	''' A DateTime always carries some value. To store no date, write an empty string to s_FECHA.
	''' Values before the SQL Server datetime range fail on save.
	''' </summary>
	Public Overridable Property FECHA As DateTime
		Get
			Return Me.GetDateTime(ColumnNames.FECHA)
		End Get
		Set(ByVal Value As DateTime)
			Me.SetDateTime(ColumnNames.FECHA, Value)
		End Set
	End Property

	''' <summary>
	''' No length check happens here. A NIT longer than 20 characters is accepted in memory and
	''' shortened only when a save sends it.
	''' </summary>
	Public Overridable Property NIT As String
		Get
			Return Me.GetString(ColumnNames.NIT)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.NIT, Value)
		End Set
	End Property

	''' <summary>
	''' Same rule as FECHA: use s_VENCIMIENTO to write null, and keep values inside the SQL Server
	''' datetime range.
	''' </summary>
	Public Overridable Property VENCIMIENTO As DateTime
		Get
			Return Me.GetDateTime(ColumnNames.VENCIMIENTO)
		End Get
		Set(ByVal Value As DateTime)
			Me.SetDateTime(ColumnNames.VENCIMIENTO, Value)
		End Set
	End Property

	''' <summary>
	''' A value longer than 4 characters is kept in memory and shortened only when a save sends it
	''' through the VarChar 4 parameter.
	''' </summary>
	Public Overridable Property VENDEDOR As String
		Get
			Return Me.GetString(ColumnNames.VENDEDOR)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.VENDEDOR, Value)
		End Set
	End Property

	''' <summary>
	''' Set and read as text, so leading zeros such as "001" are preserved.
	''' </summary>
	Public Overridable Property TERMINAL As String
		Get
			Return Me.GetString(ColumnNames.TERMINAL)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.TERMINAL, Value)
		End Set
	End Property

	''' <summary>
	''' Null cannot be written through this Decimal property. Use s_VALOR with an empty string.
	''' </summary>
	Public Overridable Property VALOR As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.VALOR)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.VALOR, Value)
		End Set
	End Property

	''' <summary>
	''' Nothing here checks DESCUENTO against VALOR. Each Decimal column is stored as given.
	''' </summary>
	Public Overridable Property DESCUENTO As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.DESCUENTO)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.DESCUENTO, Value)
		End Set
	End Property

	''' <summary>
	''' Up to 2 characters survive a save.
	''' </summary>
	Public Overridable Property CODIGORETENCION As String
		Get
			Return Me.GetString(ColumnNames.CODIGORETENCION)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.CODIGORETENCION, Value)
		End Set
	End Property

	''' <summary>
	''' RETEFUENTE is stored as given. Nothing in this class derives it from any other column.
	''' </summary>
	Public Overridable Property RETEFUENTE As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.RETEFUENTE)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.RETEFUENTE, Value)
		End Set
	End Property

	''' <summary>
	''' ANTICIPOIVA is independent of IVA and ANTICIPO here. Setting one does not change the others.
	''' </summary>
	Public Overridable Property ANTICIPOIVA As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.ANTICIPOIVA)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.ANTICIPOIVA, Value)
		End Set
	End Property

	''' <summary>
	''' IVA is a stored column. Nothing in this class computes it from VALOR or DESCUENTO, so
	''' callers keep those amounts consistent themselves.
	''' </summary>
	Public Overridable Property IVA As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.IVA)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.IVA, Value)
		End Set
	End Property

	''' <summary>
	''' Text of up to 3 characters survives a save.
	''' </summary>
	Public Overridable Property BODEGA As String
		Get
			Return Me.GetString(ColumnNames.BODEGA)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.BODEGA, Value)
		End Set
	End Property

	''' <summary>
	''' Integer, so a null ESPERA cannot be written through this property. Use s_ESPERA with "" to
	''' null it.
	''' </summary>
	Public Overridable Property ESPERA As Integer
		Get
			Return Me.GetInteger(ColumnNames.ESPERA)
		End Get
		Set(ByVal Value As Integer)
			Me.SetInteger(ColumnNames.ESPERA, Value)
		End Set
	End Property

	''' <summary>
	''' Integer, so writing 0 stores a zero, not a null.
	''' </summary>
	Public Overridable Property IMPRESO As Integer
		Get
			Return Me.GetInteger(ColumnNames.IMPRESO)
		End Get
		Set(ByVal Value As Integer)
			Me.SetInteger(ColumnNames.IMPRESO, Value)
		End Set
	End Property

	''' <summary>
	''' Stored as given, independent of the other tax columns.
	''' </summary>
	Public Overridable Property RETENCIONICA As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.RETENCIONICA)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.RETENCIONICA, Value)
		End Set
	End Property

	''' <summary>
	''' Same rule as FECHA: use s_FECHACREACION to write null, and keep values inside the SQL Server
	''' datetime range.
	''' </summary>
	Public Overridable Property FECHACREACION As DateTime
		Get
			Return Me.GetDateTime(ColumnNames.FECHACREACION)
		End Get
		Set(ByVal Value As DateTime)
			Me.SetDateTime(ColumnNames.FECHACREACION, Value)
		End Set
	End Property

	''' <summary>
	''' A value longer than 8 characters is cut when saved.
	''' </summary>
	Public Overridable Property CLAVEUSUARIO As String
		Get
			Return Me.GetString(ColumnNames.CLAVEUSUARIO)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.CLAVEUSUARIO, Value)
		End Set
	End Property

	''' <summary>
	''' Integer. Null is written only through s_TRASLADO_GM.
	''' </summary>
	Public Overridable Property TRASLADO_GM As Integer
		Get
			Return Me.GetInteger(ColumnNames.TRASLADO_GM)
		End Get
		Set(ByVal Value As Integer)
			Me.SetInteger(ColumnNames.TRASLADO_GM, Value)
		End Set
	End Property

	''' <summary>
	''' Text of up to 12 characters survives a save, with no padding.
	''' </summary>
	Public Overridable Property PEDIDO As String
		Get
			Return Me.GetString(ColumnNames.PEDIDO)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.PEDIDO, Value)
		End Set
	End Property

	Public Overridable Property ORDENCOMPRA As String
		Get
			Return Me.GetString(ColumnNames.ORDENCOMPRA)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.ORDENCOMPRA, Value)
		End Set
	End Property

	Public Overridable Property ICOTERM As String
		Get
			Return Me.GetString(ColumnNames.ICOTERM)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.ICOTERM, Value)
		End Set
	End Property

	Public Overridable Property PUERTOEMBARQUE As String
		Get
			Return Me.GetString(ColumnNames.PUERTOEMBARQUE)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.PUERTOEMBARQUE, Value)
		End Set
	End Property

	Public Overridable Property PUERTOLLEGADA As String
		Get
			Return Me.GetString(ColumnNames.PUERTOLLEGADA)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.PUERTOLLEGADA, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONES As String
		Get
			Return Me.GetString(ColumnNames.OBSERVACIONES)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.OBSERVACIONES, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIOND As String
		Get
			Return Me.GetString(ColumnNames.OBSERVACIOND)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.OBSERVACIOND, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONT As String
		Get
			Return Me.GetString(ColumnNames.OBSERVACIONT)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.OBSERVACIONT, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACIONC As String
		Get
			Return Me.GetString(ColumnNames.OBSERVACIONC)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.OBSERVACIONC, Value)
		End Set
	End Property

	Public Overridable Property OBSERVACION As String
		Get
			Return Me.GetString(ColumnNames.OBSERVACION)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.OBSERVACION, Value)
		End Set
	End Property

	''' <summary>
	''' PESONETO is not checked against PESOBRUTO. Both are plain Decimal columns.
	''' </summary>
	Public Overridable Property PESONETO As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.PESONETO)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.PESONETO, Value)
		End Set
	End Property

	''' <summary>
	''' Stored as given.
	''' </summary>
	Public Overridable Property PESOBRUTO As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.PESOBRUTO)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.PESOBRUTO, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal, so fractional values are kept.
	''' </summary>
	Public Overridable Property TOTALBULTOS As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.TOTALBULTOS)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.TOTALBULTOS, Value)
		End Set
	End Property

	''' <summary>
	''' Integer. Null is written only through s_ORIGINARIA.
	''' </summary>
	Public Overridable Property ORIGINARIA As Integer
		Get
			Return Me.GetInteger(ColumnNames.ORIGINARIA)
		End Get
		Set(ByVal Value As Integer)
			Me.SetInteger(ColumnNames.ORIGINARIA, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal, so a PLAZO of 30.5 is kept as such.
	''' </summary>
	Public Overridable Property PLAZO As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.PLAZO)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.PLAZO, Value)
		End Set
	End Property

	''' <summary>
	''' Stored with whatever scale the value carries, up to what the column accepts on save.
	''' </summary>
	Public Overridable Property TASACAMBIO As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.TASACAMBIO)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.TASACAMBIO, Value)
		End Set
	End Property

	''' <summary>
	''' Up to 50 characters survive a save.
	''' </summary>
	Public Overridable Property REMISION As String
		Get
			Return Me.GetString(ColumnNames.REMISION)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.REMISION, Value)
		End Set
	End Property

	''' <summary>
	''' Independent of ANTICIPOIVA. Nothing here sets one from the other.
	''' </summary>
	Public Overridable Property ANTICIPO As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.ANTICIPO)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.ANTICIPO, Value)
		End Set
	End Property

	''' <summary>
	''' Integer. Null is written only through s_CPAGO.
	''' </summary>
	Public Overridable Property CPAGO As Integer
		Get
			Return Me.GetInteger(ColumnNames.CPAGO)
		End Get
		Set(ByVal Value As Integer)
			Me.SetInteger(ColumnNames.CPAGO, Value)
		End Set
	End Property

	''' <summary>
	''' Up to 30 characters survive a save.
	''' </summary>
	Public Overridable Property DIRECCIONENTREGA As String
		Get
			Return Me.GetString(ColumnNames.DIRECCIONENTREGA)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.DIRECCIONENTREGA, Value)
		End Set
	End Property

	''' <summary>
	''' Integer, even though the values it names may be text elsewhere. Only whole numbers can be
	''' stored.
	''' </summary>
	Public Overridable Property SERIALES As Integer
		Get
			Return Me.GetInteger(ColumnNames.SERIALES)
		End Get
		Set(ByVal Value As Integer)
			Me.SetInteger(ColumnNames.SERIALES, Value)
		End Set
	End Property

	''' <summary>
	''' Up to 12 characters survive a save.
	''' </summary>
	Public Overridable Property DOCUMENTO As String
		Get
			Return Me.GetString(ColumnNames.DOCUMENTO)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.DOCUMENTO, Value)
		End Set
	End Property

	''' <summary>
	''' Up to 12 characters survive a save.
	''' </summary>
	Public Overridable Property NUM_DOC_ESPERA As String
		Get
			Return Me.GetString(ColumnNames.NUM_DOC_ESPERA)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
		End Set
	End Property

	''' <summary>
	''' Up to 3 characters survive a save.
	''' </summary>
	Public Overridable Property ZONA As String
		Get
			Return Me.GetString(ColumnNames.ZONA)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.ZONA, Value)
		End Set
	End Property

	''' <summary>
	''' Up to 6 characters survive a save. VALORDOMICILIO is a separate Decimal column.
	''' </summary>
	Public Overridable Property DOMICILIO As String
		Get
			Return Me.GetString(ColumnNames.DOMICILIO)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.DOMICILIO, Value)
		End Set
	End Property

	''' <summary>
	''' Up to 2 characters survive a save.
	''' </summary>
	Public Overridable Property FORMAPAGO As String
		Get
			Return Me.GetString(ColumnNames.FORMAPAGO)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.FORMAPAGO, Value)
		End Set
	End Property

	''' <summary>
	''' Decimal, while PROPINAEFECTIVO is Integer, so only this one can hold a fractional tip
	''' amount.
	''' </summary>
	Public Overridable Property PROPINA As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.PROPINA)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.PROPINA, Value)
		End Set
	End Property

	''' <summary>
	''' Nothing in this class relates DEVUELTO to RECIBIDO or VALOR. Each is stored as set.
	''' </summary>
	Public Overridable Property DEVUELTO As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.DEVUELTO)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.DEVUELTO, Value)
		End Set
	End Property

	''' <summary>
	''' Stored as given, with no check against DEVUELTO or VALOR.
	''' </summary>
	Public Overridable Property RECIBIDO As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.RECIBIDO)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.RECIBIDO, Value)
		End Set
	End Property

	''' <summary>
	''' Stored as given.
	''' </summary>
	Public Overridable Property VALORDOMICILIO As Decimal
		Get
			Return Me.GetDecimal(ColumnNames.VALORDOMICILIO)
		End Get
		Set(ByVal Value As Decimal)
			Me.SetDecimal(ColumnNames.VALORDOMICILIO, Value)
		End Set
	End Property

	''' <summary>
	''' Integer, so a fractional value cannot be stored through this property.
	''' </summary>
	Public Overridable Property PROPINAEFECTIVO As Integer
		Get
			Return Me.GetInteger(ColumnNames.PROPINAEFECTIVO)
		End Get
		Set(ByVal Value As Integer)
			Me.SetInteger(ColumnNames.PROPINAEFECTIVO, Value)
		End Set
	End Property

	''' <summary>
	''' Up to 6 characters survive a save.
	''' </summary>
	Public Overridable Property MESA As String
		Get
			Return Me.GetString(ColumnNames.MESA)
		End Get
		Set(ByVal Value As String)
			Me.SetString(ColumnNames.MESA, Value)
		End Set
	End Property


	#Region "String Properties"
	
	''' <summary>
	''' Null becomes an empty string on read, and an empty string becomes null on write. A null
	''' NUMERO and an empty one therefore look the same through this property.
	''' </summary>
	Public Overridable Property s_NUMERO As String
		Get
		    ' IsColumnNull is checked first, so the conversion helper is never given a null. The
		    ' "" returned instead is the value the setter treats as null, so writing back an
		    ' unchanged read keeps a null column null.
		    If Me.IsColumnNull(ColumnNames.NUMERO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.NUMERO)
			End If
		End Get
		Set(ByVal Value As String)
			' Only an empty string means null here. VB string comparison treats Nothing as equal
			' to String.Empty, so assigning Nothing also nulls the column. A value made only of
			' spaces is not empty and is passed on for conversion. For string columns this means
			' empty text can never be stored through an s_ property; it always becomes a null
			' column.
			If String.Empty = value Then
				' SetColumnNull clears the column without going through the NUMERO property, so a
				' subclass override of NUMERO does not see a null being written.
				Me.SetColumnNull(ColumnNames.NUMERO)
			Else
				' The converted value is assigned through the NUMERO property rather than written
				' straight to the column. Any override of NUMERO in a subclass therefore also runs
				' when the value arrives as text. Every s_ setter follows this pattern.
				Me.NUMERO = MyBase.SetStringAsString(ColumnNames.NUMERO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' MES is already text, so this pair adds only the null handling: "" writes null, and a null
	''' column reads as "".
	''' </summary>
	Public Overridable Property s_MES As String
		Get
		    If Me.IsColumnNull(ColumnNames.MES) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.MES)
			End If
		End Get
		Set(ByVal Value As String)
			' VB names are case-insensitive, so value here is the setter's Value parameter.
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.MES)
			Else
				Me.MES = MyBase.SetStringAsString(ColumnNames.MES, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Reads "" for null and the number as text otherwise, so a stored 0 reads back as "0",
	''' distinct from null. Writing "" nulls the column; any other text is converted to an Integer
	''' before it is stored.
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
				Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' "" stands for null in both directions. Non-empty text is converted by SetDateTimeAsString,
	''' and the result is assigned through the FECHA property.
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
				Me.FECHA = MyBase.SetDateTimeAsString(ColumnNames.FECHA, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Reading and writing NIT through this property leaves text unchanged apart from the "" to
	''' null rule.
	''' </summary>
	Public Overridable Property s_NIT As String
		Get
		    If Me.IsColumnNull(ColumnNames.NIT) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.NIT)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.NIT)
			Else
				Me.NIT = MyBase.SetStringAsString(ColumnNames.NIT, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Text parsed by SetDateTimeAsString then passes through the VENCIMIENTO property, so an
	''' override there sees the converted DateTime, not the original text.
	''' </summary>
	Public Overridable Property s_VENCIMIENTO As String
		Get
		    If Me.IsColumnNull(ColumnNames.VENCIMIENTO) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.VENCIMIENTO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.VENCIMIENTO)
			Else
				Me.VENCIMIENTO = MyBase.SetDateTimeAsString(ColumnNames.VENCIMIENTO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' A value longer than 4 characters passes through here unchanged and is cut only when a save
	''' sends it.
	''' </summary>
	Public Overridable Property s_VENDEDOR As String
		Get
		    If Me.IsColumnNull(ColumnNames.VENDEDOR) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.VENDEDOR)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.VENDEDOR)
			Else
				Me.VENDEDOR = MyBase.SetStringAsString(ColumnNames.VENDEDOR, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Text such as "001" is kept as written, since no numeric conversion happens for this column.
	''' </summary>
	Public Overridable Property s_TERMINAL As String
		Get
		    If Me.IsColumnNull(ColumnNames.TERMINAL) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.TERMINAL)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.TERMINAL)
			Else
				Me.TERMINAL = MyBase.SetStringAsString(ColumnNames.TERMINAL, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' "" maps to null in both directions, while "0" is a stored zero. Other text is converted to
	''' Decimal before it is stored.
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
				Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' The typed setter runs only after SetDecimalAsString returns. If the conversion throws on
	''' text it cannot read, the assignment to DESCUENTO never runs and the column keeps its
	''' previous value.
	''' </summary>
	Public Overridable Property s_DESCUENTO As String
		Get
		    If Me.IsColumnNull(ColumnNames.DESCUENTO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.DESCUENTO)
			Else
				Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' "" nulls the column, so the stored value can never be an empty two-character code through
	''' this property.
	''' </summary>
	Public Overridable Property s_CODIGORETENCION As String
		Get
		    If Me.IsColumnNull(ColumnNames.CODIGORETENCION) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CODIGORETENCION)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.CODIGORETENCION)
			Else
				Me.CODIGORETENCION = MyBase.SetStringAsString(ColumnNames.CODIGORETENCION, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' The same conversion order as s_DESCUENTO applies: convert first, then assign through
	''' RETEFUENTE.
	''' </summary>
	Public Overridable Property s_RETEFUENTE As String
		Get
		    If Me.IsColumnNull(ColumnNames.RETEFUENTE) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.RETEFUENTE)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.RETEFUENTE)
			Else
				Me.RETEFUENTE = MyBase.SetDecimalAsString(ColumnNames.RETEFUENTE, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Reading "" means null, and reading "0" means a stored zero.
	''' </summary>
	Public Overridable Property s_ANTICIPOIVA As String
		Get
		    If Me.IsColumnNull(ColumnNames.ANTICIPOIVA) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.ANTICIPOIVA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.ANTICIPOIVA)
			Else
				Me.ANTICIPOIVA = MyBase.SetDecimalAsString(ColumnNames.ANTICIPOIVA, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Text is converted to Decimal before IVA is assigned. A failed conversion leaves IVA as it
	''' was.
	''' </summary>
	Public Overridable Property s_IVA As String
		Get
		    If Me.IsColumnNull(ColumnNames.IVA) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.IVA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.IVA)
			Else
				Me.IVA = MyBase.SetDecimalAsString(ColumnNames.IVA, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Only the null handling is added. The text itself is passed through.
	''' </summary>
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
				Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' The typed setter runs only after SetIntegerAsString returns, so if the text cannot be
	''' converted and the helper throws, ESPERA keeps its old value.
	''' </summary>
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
				Me.ESPERA = MyBase.SetIntegerAsString(ColumnNames.ESPERA, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Reading "0" and reading "" are different: the first is a stored zero, the second a null
	''' column.
	''' </summary>
	Public Overridable Property s_IMPRESO As String
		Get
		    If Me.IsColumnNull(ColumnNames.IMPRESO) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.IMPRESO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.IMPRESO)
			Else
				Me.IMPRESO = MyBase.SetIntegerAsString(ColumnNames.IMPRESO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' The conversion goes through SetDecimalAsString, then the RETENCIONICA property.
	''' </summary>
	Public Overridable Property s_RETENCIONICA As String
		Get
		    If Me.IsColumnNull(ColumnNames.RETENCIONICA) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.RETENCIONICA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.RETENCIONICA)
			Else
				Me.RETENCIONICA = MyBase.SetDecimalAsString(ColumnNames.RETENCIONICA, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Writing "" is the way to clear FECHACREACION. Non-empty text is parsed, then assigned
	''' through the typed property.
	''' </summary>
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

	''' <summary>
	''' Only the null handling is added. Eight characters survive a save.
	''' </summary>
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

	''' <summary>
	''' Integer conversion first, then assignment through TRASLADO_GM.
	''' </summary>
	Public Overridable Property s_TRASLADO_GM As String
		Get
		    If Me.IsColumnNull(ColumnNames.TRASLADO_GM) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_GM)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.TRASLADO_GM)
			Else
				Me.TRASLADO_GM = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_GM, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Only the null handling is added.
	''' </summary>
	Public Overridable Property s_PEDIDO As String
		Get
		    If Me.IsColumnNull(ColumnNames.PEDIDO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.PEDIDO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.PEDIDO)
			Else
				Me.PEDIDO = MyBase.SetStringAsString(ColumnNames.PEDIDO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Only the null handling is added.
	''' </summary>
	Public Overridable Property s_ORDENCOMPRA As String
		Get
		    If Me.IsColumnNull(ColumnNames.ORDENCOMPRA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.ORDENCOMPRA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.ORDENCOMPRA)
			Else
				Me.ORDENCOMPRA = MyBase.SetStringAsString(ColumnNames.ORDENCOMPRA, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_ICOTERM As String
		Get
		    If Me.IsColumnNull(ColumnNames.ICOTERM) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.ICOTERM)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.ICOTERM)
			Else
				Me.ICOTERM = MyBase.SetStringAsString(ColumnNames.ICOTERM, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_PUERTOEMBARQUE As String
		Get
		    If Me.IsColumnNull(ColumnNames.PUERTOEMBARQUE) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.PUERTOEMBARQUE)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.PUERTOEMBARQUE)
			Else
				Me.PUERTOEMBARQUE = MyBase.SetStringAsString(ColumnNames.PUERTOEMBARQUE, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_PUERTOLLEGADA As String
		Get
		    If Me.IsColumnNull(ColumnNames.PUERTOLLEGADA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.PUERTOLLEGADA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.PUERTOLLEGADA)
			Else
				Me.PUERTOLLEGADA = MyBase.SetStringAsString(ColumnNames.PUERTOLLEGADA, Value)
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
				Me.OBSERVACIONES = MyBase.SetStringAsString(ColumnNames.OBSERVACIONES, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_OBSERVACIOND As String
		Get
		    If Me.IsColumnNull(ColumnNames.OBSERVACIOND) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIOND)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.OBSERVACIOND)
			Else
				Me.OBSERVACIOND = MyBase.SetStringAsString(ColumnNames.OBSERVACIOND, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONT As String
		Get
		    If Me.IsColumnNull(ColumnNames.OBSERVACIONT) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONT)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.OBSERVACIONT)
			Else
				Me.OBSERVACIONT = MyBase.SetStringAsString(ColumnNames.OBSERVACIONT, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_OBSERVACIONC As String
		Get
		    If Me.IsColumnNull(ColumnNames.OBSERVACIONC) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACIONC)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.OBSERVACIONC)
			Else
				Me.OBSERVACIONC = MyBase.SetStringAsString(ColumnNames.OBSERVACIONC, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_OBSERVACION As String
		Get
		    If Me.IsColumnNull(ColumnNames.OBSERVACION) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.OBSERVACION)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.OBSERVACION)
			Else
				Me.OBSERVACION = MyBase.SetStringAsString(ColumnNames.OBSERVACION, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' The conversion order is the same as the other Decimal s_ properties: convert, then assign
	''' through PESONETO.
	''' </summary>
	Public Overridable Property s_PESONETO As String
		Get
		    If Me.IsColumnNull(ColumnNames.PESONETO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PESONETO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.PESONETO)
			Else
				Me.PESONETO = MyBase.SetDecimalAsString(ColumnNames.PESONETO, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_PESOBRUTO As String
		Get
		    If Me.IsColumnNull(ColumnNames.PESOBRUTO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PESOBRUTO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.PESOBRUTO)
			Else
				Me.PESOBRUTO = MyBase.SetDecimalAsString(ColumnNames.PESOBRUTO, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_TOTALBULTOS As String
		Get
		    If Me.IsColumnNull(ColumnNames.TOTALBULTOS) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.TOTALBULTOS)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.TOTALBULTOS)
			Else
				Me.TOTALBULTOS = MyBase.SetDecimalAsString(ColumnNames.TOTALBULTOS, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_ORIGINARIA As String
		Get
		    If Me.IsColumnNull(ColumnNames.ORIGINARIA) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.ORIGINARIA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.ORIGINARIA)
			Else
				Me.ORIGINARIA = MyBase.SetIntegerAsString(ColumnNames.ORIGINARIA, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Text such as "30.5" becomes a Decimal before PLAZO is assigned.
	''' </summary>
	Public Overridable Property s_PLAZO As String
		Get
		    If Me.IsColumnNull(ColumnNames.PLAZO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PLAZO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.PLAZO)
			Else
				Me.PLAZO = MyBase.SetDecimalAsString(ColumnNames.PLAZO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Decimal conversion first, then assignment through TASACAMBIO.
	''' </summary>
	Public Overridable Property s_TASACAMBIO As String
		Get
		    If Me.IsColumnNull(ColumnNames.TASACAMBIO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.TASACAMBIO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.TASACAMBIO)
			Else
				Me.TASACAMBIO = MyBase.SetDecimalAsString(ColumnNames.TASACAMBIO, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_REMISION As String
		Get
		    If Me.IsColumnNull(ColumnNames.REMISION) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.REMISION)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.REMISION)
			Else
				Me.REMISION = MyBase.SetStringAsString(ColumnNames.REMISION, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Writing "" nulls ANTICIPO. Writing "0" stores a zero.
	''' </summary>
	Public Overridable Property s_ANTICIPO As String
		Get
		    If Me.IsColumnNull(ColumnNames.ANTICIPO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.ANTICIPO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.ANTICIPO)
			Else
				Me.ANTICIPO = MyBase.SetDecimalAsString(ColumnNames.ANTICIPO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Integer conversion first, then assignment through CPAGO.
	''' </summary>
	Public Overridable Property s_CPAGO As String
		Get
		    If Me.IsColumnNull(ColumnNames.CPAGO) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.CPAGO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.CPAGO)
			Else
				Me.CPAGO = MyBase.SetIntegerAsString(ColumnNames.CPAGO, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_DIRECCIONENTREGA As String
		Get
		    If Me.IsColumnNull(ColumnNames.DIRECCIONENTREGA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.DIRECCIONENTREGA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.DIRECCIONENTREGA)
			Else
				Me.DIRECCIONENTREGA = MyBase.SetStringAsString(ColumnNames.DIRECCIONENTREGA, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' SERIALES is converted as an Integer, so text that is not a whole number cannot be stored
	''' through here.
	''' </summary>
	Public Overridable Property s_SERIALES As String
		Get
		    If Me.IsColumnNull(ColumnNames.SERIALES) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.SERIALES)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.SERIALES)
			Else
				Me.SERIALES = MyBase.SetIntegerAsString(ColumnNames.SERIALES, Value)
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

	Public Overridable Property s_DOMICILIO As String
		Get
		    If Me.IsColumnNull(ColumnNames.DOMICILIO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.DOMICILIO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.DOMICILIO)
			Else
				Me.DOMICILIO = MyBase.SetStringAsString(ColumnNames.DOMICILIO, Value)
			End If		
		End Set
	End Property

	Public Overridable Property s_FORMAPAGO As String
		Get
		    If Me.IsColumnNull(ColumnNames.FORMAPAGO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.FORMAPAGO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.FORMAPAGO)
			Else
				Me.FORMAPAGO = MyBase.SetStringAsString(ColumnNames.FORMAPAGO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' PROPINA is converted as Decimal, while s_PROPINAEFECTIVO converts as Integer.
	''' </summary>
	Public Overridable Property s_PROPINA As String
		Get
		    If Me.IsColumnNull(ColumnNames.PROPINA) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PROPINA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.PROPINA)
			Else
				Me.PROPINA = MyBase.SetDecimalAsString(ColumnNames.PROPINA, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Decimal conversion first, then assignment through DEVUELTO.
	''' </summary>
	Public Overridable Property s_DEVUELTO As String
		Get
		    If Me.IsColumnNull(ColumnNames.DEVUELTO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.DEVUELTO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.DEVUELTO)
			Else
				Me.DEVUELTO = MyBase.SetDecimalAsString(ColumnNames.DEVUELTO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Decimal conversion first, then assignment through RECIBIDO.
	''' </summary>
	Public Overridable Property s_RECIBIDO As String
		Get
		    If Me.IsColumnNull(ColumnNames.RECIBIDO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.RECIBIDO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.RECIBIDO)
			Else
				Me.RECIBIDO = MyBase.SetDecimalAsString(ColumnNames.RECIBIDO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Decimal conversion first, then assignment through VALORDOMICILIO.
	''' </summary>
	Public Overridable Property s_VALORDOMICILIO As String
		Get
		    If Me.IsColumnNull(ColumnNames.VALORDOMICILIO) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.VALORDOMICILIO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.VALORDOMICILIO)
			Else
				Me.VALORDOMICILIO = MyBase.SetDecimalAsString(ColumnNames.VALORDOMICILIO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Integer conversion, so "2.5" cannot be stored here the way it can through s_PROPINA.
	''' </summary>
	Public Overridable Property s_PROPINAEFECTIVO As String
		Get
		    If Me.IsColumnNull(ColumnNames.PROPINAEFECTIVO) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.PROPINAEFECTIVO)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.PROPINAEFECTIVO)
			Else
				Me.PROPINAEFECTIVO = MyBase.SetIntegerAsString(ColumnNames.PROPINAEFECTIVO, Value)
			End If		
		End Set
	End Property

	''' <summary>
	''' Only the null handling is added. Six characters survive a save.
	''' </summary>
	Public Overridable Property s_MESA As String
		Get
		    If Me.IsColumnNull(ColumnNames.MESA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.MESA)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.MESA)
			Else
				Me.MESA = MyBase.SetStringAsString(ColumnNames.MESA, Value)
			End If		
		End Set
	End Property


	#End Region	
	
	''' <summary>
	''' Built fresh for every save, with new parameters bound to the columns by CreateParameters.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		' No connection or transaction is set on the command here.
		Dim cmd As SqlCommand = New SqlCommand
		' With CommandType.StoredProcedure SqlClient passes parameters by name, so the order in
		' CreateParameters need not match the procedure's declaration order. The names must match
		' exactly.
		cmd.CommandType = CommandType.StoredProcedure
		' The procedure name is proc_TBLFACTURAS plus the action. A renamed procedure must be
		' changed here and in whichever method names it.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASInsert]"
	
		' All 53 columns are sent, NUMERO included, so the key must already be set on the row
		' before saving. Nothing in this class generates it.
		Me.CreateParameters(cmd)
	
		' No reference to the command is kept, so each call returns a separate command with its
		' own parameters.
		Return cmd
		
	End Function
	
	''' <summary>
	''' Uses the same full parameter set as the insert. NUMERO is taken from the current row version
	''' like every other column, so the procedure receives only the present key value. If NUMERO was
	''' changed in memory after loading, the original key is never sent.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
		
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' The update uses the same bracketed naming as the insert, with the Update suffix.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASUpdate]"
	
		' The same column list as the insert. A column added to one command is added to the other,
		' because both call CreateParameters.
		Me.CreateParameters(cmd)

		' The caller gets a command whose parameters are bound but hold no values yet. The adapter
		' fills them from each row at save time.
		Return cmd
	
	End Function
	
	''' <summary>
	''' Only the key is passed to the delete procedure. No other column takes part in choosing the
	''' row to remove.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
		
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' The delete procedure is named like the others, with the Delete suffix.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLFACTURASDelete]"

		Dim p As SqlParameter
		' Parameters.NUMERO gives the Char 12 declaration, the same one LoadByPrimaryKey uses, so
		' a key loaded and then deleted is typed alike both ways.
		p = cmd.Parameters.Add(Parameters.NUMERO)
		' The delete reads NUMERO from the row through SourceColumn, so the constant must match
		' the row's column name exactly.
		p.SourceColumn = ColumnNames.NUMERO
		' The key is taken from the current row version, the same as in CreateParameters.
		p.SourceVersion = DataRowVersion.Current

		Return cmd
		
	End Function
	
	''' <summary>
	''' Adds one parameter per column, each bound to its column by SourceColumn so the adapter fills
	''' it from every row it saves. Every @ name here must be accepted by both the insert and the
	''' update procedure. A column added to the table needs a line here, an entry in Parameters and
	''' an entry in ColumnNames. Every column is sent on each save, changed or not.
	''' </summary>
	Private Sub CreateParameters(cmd As SqlCommand)
	
		Dim p As SqlParameter
		' The key is bound like any other column, from the current row version.
		p = cmd.Parameters.Add(Parameters.NUMERO)
		' SourceColumn names the DataRow column the adapter reads for this parameter. It must
		' equal the ColumnNames constant exactly, or the save cannot find the column.
		p.SourceColumn = ColumnNames.NUMERO
		' Current is also SqlParameter's default SourceVersion, so this line states the default
		' rather than changes it. No parameter uses Original, so no procedure receives pre-edit
		' values.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MES)
		p.SourceColumn = ColumnNames.MES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANULADO)
		p.SourceColumn = ColumnNames.ANULADO
		p.SourceVersion = DataRowVersion.Current

		' A null FECHA in the row is sent as DBNull, so the procedure receives SQL NULL rather
		' than some default date.
		p = cmd.Parameters.Add(Parameters.FECHA)
		p.SourceColumn = ColumnNames.FECHA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NIT)
		p.SourceColumn = ColumnNames.NIT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VENCIMIENTO)
		p.SourceColumn = ColumnNames.VENCIMIENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VENDEDOR)
		p.SourceColumn = ColumnNames.VENDEDOR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TERMINAL)
		p.SourceColumn = ColumnNames.TERMINAL
		p.SourceVersion = DataRowVersion.Current

		' The adapter sets this parameter's value from each row in turn, so the Decimal precision
		' and scale are inferred again for every row saved.
		p = cmd.Parameters.Add(Parameters.VALOR)
		p.SourceColumn = ColumnNames.VALOR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DESCUENTO)
		p.SourceColumn = ColumnNames.DESCUENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CODIGORETENCION)
		p.SourceColumn = ColumnNames.CODIGORETENCION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RETEFUENTE)
		p.SourceColumn = ColumnNames.RETEFUENTE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANTICIPOIVA)
		p.SourceColumn = ColumnNames.ANTICIPOIVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.IVA)
		p.SourceColumn = ColumnNames.IVA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ESPERA)
		p.SourceColumn = ColumnNames.ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.IMPRESO)
		p.SourceColumn = ColumnNames.IMPRESO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RETENCIONICA)
		p.SourceColumn = ColumnNames.RETENCIONICA
		p.SourceVersion = DataRowVersion.Current

		' A null FECHACREACION is sent as SQL NULL. Nothing here fills in a creation date.
		p = cmd.Parameters.Add(Parameters.FECHACREACION)
		p.SourceColumn = ColumnNames.FECHACREACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CLAVEUSUARIO)
		p.SourceColumn = ColumnNames.CLAVEUSUARIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TRASLADO_GM)
		p.SourceColumn = ColumnNames.TRASLADO_GM
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PEDIDO)
		p.SourceColumn = ColumnNames.PEDIDO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ORDENCOMPRA)
		p.SourceColumn = ColumnNames.ORDENCOMPRA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ICOTERM)
		p.SourceColumn = ColumnNames.ICOTERM
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PUERTOEMBARQUE)
		p.SourceColumn = ColumnNames.PUERTOEMBARQUE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PUERTOLLEGADA)
		p.SourceColumn = ColumnNames.PUERTOLLEGADA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONES)
		p.SourceColumn = ColumnNames.OBSERVACIONES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIOND)
		p.SourceColumn = ColumnNames.OBSERVACIOND
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONT)
		p.SourceColumn = ColumnNames.OBSERVACIONT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.OBSERVACIONC)
		p.SourceColumn = ColumnNames.OBSERVACIONC
		p.SourceVersion = DataRowVersion.Current

		' OBSERVACION is bound with its own 70-character declaration, not the 98 used by its
		' sibling columns.
		p = cmd.Parameters.Add(Parameters.OBSERVACION)
		p.SourceColumn = ColumnNames.OBSERVACION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PESONETO)
		p.SourceColumn = ColumnNames.PESONETO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PESOBRUTO)
		p.SourceColumn = ColumnNames.PESOBRUTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TOTALBULTOS)
		p.SourceColumn = ColumnNames.TOTALBULTOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ORIGINARIA)
		p.SourceColumn = ColumnNames.ORIGINARIA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PLAZO)
		p.SourceColumn = ColumnNames.PLAZO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.TASACAMBIO)
		p.SourceColumn = ColumnNames.TASACAMBIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.REMISION)
		p.SourceColumn = ColumnNames.REMISION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANTICIPO)
		p.SourceColumn = ColumnNames.ANTICIPO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CPAGO)
		p.SourceColumn = ColumnNames.CPAGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DIRECCIONENTREGA)
		p.SourceColumn = ColumnNames.DIRECCIONENTREGA
		p.SourceVersion = DataRowVersion.Current

		' SERIALES is bound as Int, so the row value must be a whole number.
		p = cmd.Parameters.Add(Parameters.SERIALES)
		p.SourceColumn = ColumnNames.SERIALES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DOCUMENTO)
		p.SourceColumn = ColumnNames.DOCUMENTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DOMICILIO)
		p.SourceColumn = ColumnNames.DOMICILIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FORMAPAGO)
		p.SourceColumn = ColumnNames.FORMAPAGO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PROPINA)
		p.SourceColumn = ColumnNames.PROPINA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DEVUELTO)
		p.SourceColumn = ColumnNames.DEVUELTO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.RECIBIDO)
		p.SourceColumn = ColumnNames.RECIBIDO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VALORDOMICILIO)
		p.SourceColumn = ColumnNames.VALORDOMICILIO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PROPINAEFECTIVO)
		p.SourceColumn = ColumnNames.PROPINAEFECTIVO
		p.SourceVersion = DataRowVersion.Current

		' MESA is the last of the 53 bindings. Each needs a matching entry in Parameters and
		' ColumnNames, and a parameter of the same name in both procedures.
		p = cmd.Parameters.Add(Parameters.MESA)
		p.SourceColumn = ColumnNames.MESA
		p.SourceVersion = DataRowVersion.Current

	End Sub
	
End Class
