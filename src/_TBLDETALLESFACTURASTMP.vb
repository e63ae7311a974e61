' Maps rows of the TBLDETALLESFACTURASTMP table onto an abstract entity built on the dOOdads
' SqlClientEntity base, so a subclass can load, filter, edit and save those rows through stored
' procedures whose names start with proc_TBLDETALLESFACTURASTMP. Loading goes through LoadAll or
' LoadByPrimaryKey into the base class. Typed properties and their s_ string twins then read and
' write column values by name, with the ColumnNames constants as the shared key. Filters and
' aggregates are registered on the base Query through lazily built clause objects, which FlushData
' discards. The insert, update and delete command builders bind one SqlParameter per column so row
' values flow into the procedures.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so a concrete subclass is needed before any row can be loaded. No column
''' values are kept in fields here; every property reads or writes through base-class methods keyed
''' by a ColumnNames constant.
''' </summary>
Public MustInherit Class _TBLDETALLESFACTURASTMP
	Inherits SqlClientEntity

	''' <summary>
	''' Both base settings receive the same table name. Changing one without the other would leave
	''' queries and mapping naming different tables.
	''' </summary>
	Public Sub New() 
		Me.QuerySource = "TBLDETALLESFACTURASTMP"
		Me.MappingName = "TBLDETALLESFACTURASTMP"
	End Sub

	''' <summary>
	''' Overrides AddNew only to call the base version, so a new row gets exactly what
	''' SqlClientEntity gives it. A subclass can override again to set starting values after that
	''' base call.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
			
	End Sub
	
	''' <summary>
	''' Drops the cached Where and Aggregate clause objects before the base flush. The next read of
	''' Where or Aggregate then builds a fresh clause with empty per-column caches, instead of
	''' handing back parameters left from an earlier query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Runs the LoadAll procedure with no arguments and returns whatever Boolean the base
	''' LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' Nothing rather than an empty ListDictionary is passed, because the LoadAll call carries
		' no arguments.
		Dim parms As ListDictionary = Nothing

	
		' The schema prefix sits inside the brackets. With SchemaStoredProcedure set to "dbo." the
		' text becomes "[dbo.proc_TBLDETALLESFACTURASTMPLoadAll]", the same shape used by the
		' other procedure names in this file.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESFACTURASTMPLoadAll]", parms, CommandType.StoredProcedure)
		
	End Function

	''' <summary>
	''' Looks up one row by its key through the LoadByPrimaryKey procedure. It is Overridable, so a
	''' subclass can wrap the lookup, and its Boolean is the LoadFromSql result passed straight
	''' through.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal ID As Integer) As Boolean

		' The dictionary is keyed by a SqlParameter object, not a string, so the name, Int type
		' and size travel with the value. ID = 42 is sent as @ID = 42.
		Dim parms As ListDictionary = New ListDictionary()
		parms.Add(_TBLDETALLESFACTURASTMP.Parameters.ID, ID)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESFACTURASTMPLoadByPrimaryKey]", parms, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Protected, so only this class and its subclasses build commands from it. Every getter
	''' constructs a new SqlParameter on each read. This matters because an ADO.NET SqlParameter can
	''' belong to only one parameter collection at a time: one shared instance added to both the
	''' insert and the update command would throw when the second command added it.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Int with size 0. Fixed-size types take their length from the type, so the 0 sets no
		''' limit.
		''' </summary>
		Public Shared ReadOnly Property ID As SqlParameter
			Get
				Return New SqlParameter("@ID", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' NUMERO is the only Char parameter, fixed-length at 12. NUMEROREMISION and NUMEROPEDIDO
		''' use VarChar of the same length, so this one column is sent as fixed-width text while
		''' those two are variable-width.
		''' </summary>
		Public Shared ReadOnly Property NUMERO As SqlParameter
			Get
				Return New SqlParameter("@NUMERO", SqlDbType.Char, 12)
			End Get
		End Property
		
		''' <summary>
		''' For variable-length text SqlClient sends at most Size characters. A 25-character
		''' REFERENCIA therefore reaches the procedure as its first 20.
		''' </summary>
		Public Shared ReadOnly Property REFERENCIA As SqlParameter
			Get
				Return New SqlParameter("@REFERENCIA", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' DESCRIPCION and DESCRIPCIONDOS each state their own 78-character size, so widening one
		''' does not widen the other.
		''' </summary>
		Public Shared ReadOnly Property DESCRIPCION As SqlParameter
			Get
				Return New SqlParameter("@DESCRIPCION", SqlDbType.VarChar, 78)
			End Get
		End Property
		
		''' <summary>
		''' Decimal with size 0 and no Precision or Scale assigned in this getter. The same holds
		''' for CANTIDAD, DESCUENTO, TARIFAIVA, DOLARES and PERSONAS.
		''' </summary>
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
		
		''' <summary>
		''' VarChar 12, the same width as NUMEROPEDIDO. A 13-character value is cut to 12 on the way
		''' out.
		''' </summary>
		Public Shared ReadOnly Property NUMEROREMISION As SqlParameter
			Get
				Return New SqlParameter("@NUMEROREMISION", SqlDbType.VarChar, 12)
			End Get
		End Property
		
		''' <summary>
		''' ENSAMBLADO, ANULADO, BASE, MITAD, DIVISION and IMPRESO all travel as Int, matching the
		''' Integer properties that read them further down.
		''' </summary>
		Public Shared ReadOnly Property ENSAMBLADO As SqlParameter
			Get
				Return New SqlParameter("@ENSAMBLADO", SqlDbType.Int, 0)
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
		
		Public Shared ReadOnly Property CCOSTOS As SqlParameter
			Get
				Return New SqlParameter("@CCOSTOS", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		''' <summary>
		''' UNIDADMEDIDA is capped at 15 characters, the narrowest VarChar in this class.
		''' </summary>
		Public Shared ReadOnly Property UNIDADMEDIDA As SqlParameter
			Get
				Return New SqlParameter("@UNIDADMEDIDA", SqlDbType.VarChar, 15)
			End Get
		End Property
		
		''' <summary>
		''' SERIE, CODIGOPROD and PLANPROD share a 50-character VarChar size, the widest text
		''' parameters here.
		''' </summary>
		Public Shared ReadOnly Property SERIE As SqlParameter
			Get
				Return New SqlParameter("@SERIE", SqlDbType.VarChar, 50)
			End Get
		End Property
		
		Public Shared ReadOnly Property DOLARES As SqlParameter
			Get
				Return New SqlParameter("@DOLARES", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property CODIGOPROD As SqlParameter
			Get
				Return New SqlParameter("@CODIGOPROD", SqlDbType.VarChar, 50)
			End Get
		End Property
		
		Public Shared ReadOnly Property PLANPROD As SqlParameter
			Get
				Return New SqlParameter("@PLANPROD", SqlDbType.VarChar, 50)
			End Get
		End Property
		
		Public Shared ReadOnly Property DESCRIPCIONDOS As SqlParameter
			Get
				Return New SqlParameter("@DESCRIPCIONDOS", SqlDbType.VarChar, 78)
			End Get
		End Property
		
		Public Shared ReadOnly Property BASE As SqlParameter
			Get
				Return New SqlParameter("@BASE", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property MITAD As SqlParameter
			Get
				Return New SqlParameter("@MITAD", SqlDbType.Int, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property DIVISION As SqlParameter
			Get
				Return New SqlParameter("@DIVISION", SqlDbType.Int, 0)
			End Get
		End Property
		
		''' <summary>
		''' PERSONAS is declared Decimal rather than Int, and its property uses GetDecimal and
		''' SetDecimal. A fractional value such as 2.5 is therefore representable end to end.
		''' </summary>
		Public Shared ReadOnly Property PERSONAS As SqlParameter
			Get
				Return New SqlParameter("@PERSONAS", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		''' <summary>
		''' IMPRESO is the last of the 24 parameters. CreateParameters adds them in this same order.
		''' </summary>
		Public Shared ReadOnly Property IMPRESO As SqlParameter
			Get
				Return New SqlParameter("@IMPRESO", SqlDbType.Int, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Holds the database column names used as keys for every base-class read and write, every
	''' where and aggregate parameter and every SourceColumn binding in this file. Each value equals
	''' its property name. Renaming a column means changing the constant here; the properties pick
	''' it up through the constant.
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
		Public Const NUMEROREMISION As String = "NUMEROREMISION"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"
		Public Const ANULADO As String = "ANULADO"
		Public Const NUMEROPEDIDO As String = "NUMEROPEDIDO"
		Public Const CCOSTOS As String = "CCOSTOS"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const SERIE As String = "SERIE"
		Public Const DOLARES As String = "DOLARES"
		Public Const CODIGOPROD As String = "CODIGOPROD"
		Public Const PLANPROD As String = "PLANPROD"
		Public Const DESCRIPCIONDOS As String = "DESCRIPCIONDOS"
		Public Const BASE As String = "BASE"
		Public Const MITAD As String = "MITAD"
		Public Const DIVISION As String = "DIVISION"
		Public Const PERSONAS As String = "PERSONAS"
		Public Const IMPRESO As String = "IMPRESO"

		''' <summary>
		''' Filled once, on the first ToPropertyName call, and kept for the life of the process. It
		''' is a separate Shared table from the one in PropertyNames even though both are called ht.
		''' </summary>
		Shared Private ht As System.Collections.Hashtable = Nothing
		
		''' <summary>
		''' Looks a column name up in the lazily filled table. A name with no entry returns Nothing.
		''' Lookups are case-sensitive, so "numero" also returns Nothing. A Nothing argument makes
		''' the Hashtable indexer throw ArgumentNullException. Every entry currently maps a name to
		''' itself, for example "CCOSTOS" to "CCOSTOS".
		''' </summary>
		Public Shared Function ToPropertyName( columnName As String ) As String

			' The fill runs only while ht is unset. Every later call reuses the same 24 entries.
			If ht Is Nothing Then
			
				ht = New System.Collections.Hashtable
				
				' Entries are built from the constants rather than literals so the keys match
				' ColumnNames exactly. A column added to ColumnNames but not listed here maps to
				' Nothing.
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.ID ) = _TBLDETALLESFACTURASTMP.PropertyNames.ID
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.NUMERO ) = _TBLDETALLESFACTURASTMP.PropertyNames.NUMERO
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.REFERENCIA ) = _TBLDETALLESFACTURASTMP.PropertyNames.REFERENCIA
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.DESCRIPCION ) = _TBLDETALLESFACTURASTMP.PropertyNames.DESCRIPCION
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.VALOR ) = _TBLDETALLESFACTURASTMP.PropertyNames.VALOR
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.CANTIDAD ) = _TBLDETALLESFACTURASTMP.PropertyNames.CANTIDAD
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.DESCUENTO ) = _TBLDETALLESFACTURASTMP.PropertyNames.DESCUENTO
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.TARIFAIVA ) = _TBLDETALLESFACTURASTMP.PropertyNames.TARIFAIVA
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.NUMEROREMISION ) = _TBLDETALLESFACTURASTMP.PropertyNames.NUMEROREMISION
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.ENSAMBLADO ) = _TBLDETALLESFACTURASTMP.PropertyNames.ENSAMBLADO
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.ANULADO ) = _TBLDETALLESFACTURASTMP.PropertyNames.ANULADO
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.NUMEROPEDIDO ) = _TBLDETALLESFACTURASTMP.PropertyNames.NUMEROPEDIDO
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.CCOSTOS ) = _TBLDETALLESFACTURASTMP.PropertyNames.CCOSTOS
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.UNIDADMEDIDA ) = _TBLDETALLESFACTURASTMP.PropertyNames.UNIDADMEDIDA
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.SERIE ) = _TBLDETALLESFACTURASTMP.PropertyNames.SERIE
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.DOLARES ) = _TBLDETALLESFACTURASTMP.PropertyNames.DOLARES
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.CODIGOPROD ) = _TBLDETALLESFACTURASTMP.PropertyNames.CODIGOPROD
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.PLANPROD ) = _TBLDETALLESFACTURASTMP.PropertyNames.PLANPROD
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.DESCRIPCIONDOS ) = _TBLDETALLESFACTURASTMP.PropertyNames.DESCRIPCIONDOS
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.BASE ) = _TBLDETALLESFACTURASTMP.PropertyNames.BASE
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.MITAD ) = _TBLDETALLESFACTURASTMP.PropertyNames.MITAD
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.DIVISION ) = _TBLDETALLESFACTURASTMP.PropertyNames.DIVISION
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.PERSONAS ) = _TBLDETALLESFACTURASTMP.PropertyNames.PERSONAS
				ht( _TBLDETALLESFACTURASTMP.ColumnNames.IMPRESO ) = _TBLDETALLESFACTURASTMP.PropertyNames.IMPRESO

			End If
			
			' For a missing key the indexer yields Nothing, and CType turns that into a Nothing
			' String instead of throwing.
			Return CType(ht(columnName), String)
			
		End Function
		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Holds the names of the typed properties, the other side of ColumnNames. With identical
	''' values the two lookup tables are mirror images of each other.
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
		Public Const NUMEROREMISION As String = "NUMEROREMISION"
		Public Const ENSAMBLADO As String = "ENSAMBLADO"
		Public Const ANULADO As String = "ANULADO"
		Public Const NUMEROPEDIDO As String = "NUMEROPEDIDO"
		Public Const CCOSTOS As String = "CCOSTOS"
		Public Const UNIDADMEDIDA As String = "UNIDADMEDIDA"
		Public Const SERIE As String = "SERIE"
		Public Const DOLARES As String = "DOLARES"
		Public Const CODIGOPROD As String = "CODIGOPROD"
		Public Const PLANPROD As String = "PLANPROD"
		Public Const DESCRIPCIONDOS As String = "DESCRIPCIONDOS"
		Public Const BASE As String = "BASE"
		Public Const MITAD As String = "MITAD"
		Public Const DIVISION As String = "DIVISION"
		Public Const PERSONAS As String = "PERSONAS"
		Public Const IMPRESO As String = "IMPRESO"

		''' <summary>
		''' Lazily filled like the table in ColumnNames, but keyed by property name.
		''' </summary>
		Shared Private ht As System.Collections.Hashtable = Nothing
		
		''' <summary>
		''' Follows the same lazy pattern as ToPropertyName in the opposite direction. The two
		''' tables agree only while both lists of assignments name the same 24 pairs, so a new
		''' column needs a line in each.
		''' </summary>
		Public Shared Function ToColumnName( propertyName As String ) As String
		
			If ht Is Nothing Then
			
				ht = new System.Collections.Hashtable
				
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.ID ) = _TBLDETALLESFACTURASTMP.ColumnNames.ID
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.NUMERO ) = _TBLDETALLESFACTURASTMP.ColumnNames.NUMERO
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.REFERENCIA ) = _TBLDETALLESFACTURASTMP.ColumnNames.REFERENCIA
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.DESCRIPCION ) = _TBLDETALLESFACTURASTMP.ColumnNames.DESCRIPCION
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.VALOR ) = _TBLDETALLESFACTURASTMP.ColumnNames.VALOR
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.CANTIDAD ) = _TBLDETALLESFACTURASTMP.ColumnNames.CANTIDAD
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.DESCUENTO ) = _TBLDETALLESFACTURASTMP.ColumnNames.DESCUENTO
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.TARIFAIVA ) = _TBLDETALLESFACTURASTMP.ColumnNames.TARIFAIVA
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.NUMEROREMISION ) = _TBLDETALLESFACTURASTMP.ColumnNames.NUMEROREMISION
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.ENSAMBLADO ) = _TBLDETALLESFACTURASTMP.ColumnNames.ENSAMBLADO
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.ANULADO ) = _TBLDETALLESFACTURASTMP.ColumnNames.ANULADO
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.NUMEROPEDIDO ) = _TBLDETALLESFACTURASTMP.ColumnNames.NUMEROPEDIDO
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.CCOSTOS ) = _TBLDETALLESFACTURASTMP.ColumnNames.CCOSTOS
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.UNIDADMEDIDA ) = _TBLDETALLESFACTURASTMP.ColumnNames.UNIDADMEDIDA
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.SERIE ) = _TBLDETALLESFACTURASTMP.ColumnNames.SERIE
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.DOLARES ) = _TBLDETALLESFACTURASTMP.ColumnNames.DOLARES
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.CODIGOPROD ) = _TBLDETALLESFACTURASTMP.ColumnNames.CODIGOPROD
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.PLANPROD ) = _TBLDETALLESFACTURASTMP.ColumnNames.PLANPROD
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.DESCRIPCIONDOS ) = _TBLDETALLESFACTURASTMP.ColumnNames.DESCRIPCIONDOS
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.BASE ) = _TBLDETALLESFACTURASTMP.ColumnNames.BASE
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.MITAD ) = _TBLDETALLESFACTURASTMP.ColumnNames.MITAD
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.DIVISION ) = _TBLDETALLESFACTURASTMP.ColumnNames.DIVISION
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.PERSONAS ) = _TBLDETALLESFACTURASTMP.ColumnNames.PERSONAS
				ht( _TBLDETALLESFACTURASTMP.PropertyNames.IMPRESO ) = _TBLDETALLESFACTURASTMP.ColumnNames.IMPRESO

			End If
			
			' An unknown or wrongly cased property name comes back as Nothing. A Nothing argument
			' throws from the Hashtable indexer.
			Return CType(ht(propertyName), String)
			
		End Function

	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Holds the names of the s_ string accessors, each the property name with an s_ prefix, for
	''' example "s_VALOR" for VALOR. No lookup table is kept for these, only constants.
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
		Public Const NUMEROREMISION As String = "s_NUMEROREMISION"
		Public Const ENSAMBLADO As String = "s_ENSAMBLADO"
		Public Const ANULADO As String = "s_ANULADO"
		Public Const NUMEROPEDIDO As String = "s_NUMEROPEDIDO"
		Public Const CCOSTOS As String = "s_CCOSTOS"
		Public Const UNIDADMEDIDA As String = "s_UNIDADMEDIDA"
		Public Const SERIE As String = "s_SERIE"
		Public Const DOLARES As String = "s_DOLARES"
		Public Const CODIGOPROD As String = "s_CODIGOPROD"
		Public Const PLANPROD As String = "s_PLANPROD"
		Public Const DESCRIPCIONDOS As String = "s_DESCRIPCIONDOS"
		Public Const BASE As String = "s_BASE"
		Public Const MITAD As String = "s_MITAD"
		Public Const DIVISION As String = "s_DIVISION"
		Public Const PERSONAS As String = "s_PERSONAS"
		Public Const IMPRESO As String = "s_IMPRESO"

	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Typed accessors delegate to base Get and Set methods keyed by column name. They are
		''' Overridable, and the s_ setters below assign through them, so checks a subclass adds
		''' here also run on string input. An Integer cannot hold a database null; use s_ID or
		''' IsColumnNull to detect one.
		''' </summary>
		Public Overridable Property ID As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.ID)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ID, Value)
			End Set
		End Property

		''' <summary>
		''' String columns use GetString and SetString. Eleven columns are of this kind, NUMERO
		''' through DESCRIPCIONDOS, each paired with a VarChar or Char parameter.
		''' </summary>
		Public Overridable Property NUMERO As String
			Get
				Return MyBase.GetString(ColumnNames.NUMERO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NUMERO, Value)
			End Set
		End Property

		Public Overridable Property REFERENCIA As String
			Get
				Return MyBase.GetString(ColumnNames.REFERENCIA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.REFERENCIA, Value)
			End Set
		End Property

		Public Overridable Property DESCRIPCION As String
			Get
				Return MyBase.GetString(ColumnNames.DESCRIPCION)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DESCRIPCION, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal columns use GetDecimal and SetDecimal. VALOR, CANTIDAD, DESCUENTO, TARIFAIVA,
		''' DOLARES and PERSONAS are the six of this kind, matching their Decimal SqlParameters.
		''' </summary>
		Public Overridable Property VALOR As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VALOR)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.VALOR, Value)
			End Set
		End Property

		Public Overridable Property CANTIDAD As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.CANTIDAD)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.CANTIDAD, Value)
			End Set
		End Property

		Public Overridable Property DESCUENTO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.DESCUENTO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.DESCUENTO, Value)
			End Set
		End Property

		Public Overridable Property TARIFAIVA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.TARIFAIVA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.TARIFAIVA, Value)
			End Set
		End Property

		Public Overridable Property NUMEROREMISION As String
			Get
				Return MyBase.GetString(ColumnNames.NUMEROREMISION)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NUMEROREMISION, Value)
			End Set
		End Property

		''' <summary>
		''' Integer columns number seven: ID, ENSAMBLADO, ANULADO, BASE, MITAD, DIVISION and
		''' IMPRESO. Like ID, none of them can report a null through its typed getter.
		''' </summary>
		Public Overridable Property ENSAMBLADO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.ENSAMBLADO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ENSAMBLADO, Value)
			End Set
		End Property

		Public Overridable Property ANULADO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.ANULADO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.ANULADO, Value)
			End Set
		End Property

		Public Overridable Property NUMEROPEDIDO As String
			Get
				Return MyBase.GetString(ColumnNames.NUMEROPEDIDO)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.NUMEROPEDIDO, Value)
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

		Public Overridable Property UNIDADMEDIDA As String
			Get
				Return MyBase.GetString(ColumnNames.UNIDADMEDIDA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.UNIDADMEDIDA, Value)
			End Set
		End Property

		Public Overridable Property SERIE As String
			Get
				Return MyBase.GetString(ColumnNames.SERIE)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.SERIE, Value)
			End Set
		End Property

		''' <summary>
		''' DOLARES is written only through SetDecimal here. Nothing in this class computes it from
		''' VALOR or any other column.
		''' </summary>
		Public Overridable Property DOLARES As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.DOLARES)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.DOLARES, Value)
			End Set
		End Property

		Public Overridable Property CODIGOPROD As String
			Get
				Return MyBase.GetString(ColumnNames.CODIGOPROD)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.CODIGOPROD, Value)
			End Set
		End Property

		Public Overridable Property PLANPROD As String
			Get
				Return MyBase.GetString(ColumnNames.PLANPROD)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.PLANPROD, Value)
			End Set
		End Property

		Public Overridable Property DESCRIPCIONDOS As String
			Get
				Return MyBase.GetString(ColumnNames.DESCRIPCIONDOS)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.DESCRIPCIONDOS, Value)
			End Set
		End Property

		Public Overridable Property BASE As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.BASE)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.BASE, Value)
			End Set
		End Property

		Public Overridable Property MITAD As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.MITAD)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.MITAD, Value)
			End Set
		End Property

		Public Overridable Property DIVISION As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.DIVISION)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.DIVISION, Value)
			End Set
		End Property

		''' <summary>
		''' The Decimal type matches the Decimal PERSONAS parameter above, so the value keeps its
		''' fractional part between property and command.
		''' </summary>
		Public Overridable Property PERSONAS As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.PERSONAS)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.PERSONAS, Value)
			End Set
		End Property

		Public Overridable Property IMPRESO As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.IMPRESO)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.IMPRESO, Value)
			End Set
		End Property


	#End Region  

	#Region "String Properties" 

		''' <summary>
		''' Gives a string view of ID in which an empty string stands for database null. The getter
		''' checks IsColumnNull first and returns String.Empty. The setter turns "" into
		''' SetColumnNull, and any other text goes through SetIntegerAsString, whose Integer result
		''' is assigned through the ID property so an override of ID still runs.
		''' </summary>
		Public Overridable Property s_ID As String
			Get
				If Me.IsColumnNull(ColumnNames.ID) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ID)
				End If
			End Get
			Set(ByVal Value As String)
				' VB's = on strings treats Nothing as equal to String.Empty, so assigning Nothing
				' also nulls the column. A single space is not empty and goes on to
				' SetIntegerAsString.
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.ID)
				Else
					' For "15" the base converts the text, and the Integer it returns is written
					' back through Me.ID rather than directly to the column.
					Me.ID = MyBase.SetIntegerAsString(ColumnNames.ID, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Text columns pass through GetStringAsString and SetStringAsString. Because "" maps to
		''' null, an empty NUMERO assigned through this accessor always becomes null rather than an
		''' empty string.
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
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.NUMERO)
				Else
					Me.NUMERO = MyBase.SetStringAsString(ColumnNames.NUMERO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_REFERENCIA As String
			Get
				If Me.IsColumnNull(ColumnNames.REFERENCIA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.REFERENCIA)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.REFERENCIA)
				Else
					Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DESCRIPCION As String
			Get
				If Me.IsColumnNull(ColumnNames.DESCRIPCION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DESCRIPCION)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.DESCRIPCION)
				Else
					Me.DESCRIPCION = MyBase.SetStringAsString(ColumnNames.DESCRIPCION, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Worked case: s_VALOR = "" leaves VALOR null, and a later read of s_VALOR returns "".
		''' s_VALOR = "12.50" goes through SetDecimalAsString, and the Decimal it returns is
		''' assigned to VALOR.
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
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.VALOR)
				Else
					Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CANTIDAD As String
			Get
				If Me.IsColumnNull(ColumnNames.CANTIDAD) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.CANTIDAD)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.CANTIDAD)
				Else
					Me.CANTIDAD = MyBase.SetDecimalAsString(ColumnNames.CANTIDAD, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DESCUENTO As String
			Get
				If Me.IsColumnNull(ColumnNames.DESCUENTO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DESCUENTO)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.DESCUENTO)
				Else
					Me.DESCUENTO = MyBase.SetDecimalAsString(ColumnNames.DESCUENTO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_TARIFAIVA As String
			Get
				If Me.IsColumnNull(ColumnNames.TARIFAIVA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.TARIFAIVA)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.TARIFAIVA)
				Else
					Me.TARIFAIVA = MyBase.SetDecimalAsString(ColumnNames.TARIFAIVA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NUMEROREMISION As String
			Get
				If Me.IsColumnNull(ColumnNames.NUMEROREMISION) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NUMEROREMISION)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.NUMEROREMISION)
				Else
					Me.NUMEROREMISION = MyBase.SetStringAsString(ColumnNames.NUMEROREMISION, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' s_ENSAMBLADO = "1" stores the Integer that SetIntegerAsString returns. s_ENSAMBLADO = ""
		''' makes the column null, and the typed ENSAMBLADO getter then has no null to report.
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
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.ENSAMBLADO)
				Else
					Me.ENSAMBLADO = MyBase.SetIntegerAsString(ColumnNames.ENSAMBLADO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ANULADO As String
			Get
				If Me.IsColumnNull(ColumnNames.ANULADO) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.ANULADO)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.ANULADO)
				Else
					Me.ANULADO = MyBase.SetIntegerAsString(ColumnNames.ANULADO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NUMEROPEDIDO As String
			Get
				If Me.IsColumnNull(ColumnNames.NUMEROPEDIDO) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NUMEROPEDIDO)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.NUMEROPEDIDO)
				Else
					Me.NUMEROPEDIDO = MyBase.SetStringAsString(ColumnNames.NUMEROPEDIDO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_CCOSTOS As String
			Get
				If Me.IsColumnNull(ColumnNames.CCOSTOS) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.CCOSTOS)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.CCOSTOS)
				Else
					Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The null check comes before GetStringAsString, so a null UNIDADMEDIDA is shown as "" and
		''' never reaches the base conversion.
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
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.UNIDADMEDIDA)
				Else
					Me.UNIDADMEDIDA = MyBase.SetStringAsString(ColumnNames.UNIDADMEDIDA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_SERIE As String
			Get
				If Me.IsColumnNull(ColumnNames.SERIE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.SERIE)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.SERIE)
				Else
					Me.SERIE = MyBase.SetStringAsString(ColumnNames.SERIE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DOLARES As String
			Get
				If Me.IsColumnNull(ColumnNames.DOLARES) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.DOLARES)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.DOLARES)
				Else
					Me.DOLARES = MyBase.SetDecimalAsString(ColumnNames.DOLARES, Value)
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
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.CODIGOPROD)
				Else
					Me.CODIGOPROD = MyBase.SetStringAsString(ColumnNames.CODIGOPROD, Value)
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
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.PLANPROD)
				Else
					Me.PLANPROD = MyBase.SetStringAsString(ColumnNames.PLANPROD, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DESCRIPCIONDOS As String
			Get
				If Me.IsColumnNull(ColumnNames.DESCRIPCIONDOS) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.DESCRIPCIONDOS)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.DESCRIPCIONDOS)
				Else
					Me.DESCRIPCIONDOS = MyBase.SetStringAsString(ColumnNames.DESCRIPCIONDOS, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_BASE As String
			Get
				If Me.IsColumnNull(ColumnNames.BASE) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.BASE)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.BASE)
				Else
					Me.BASE = MyBase.SetIntegerAsString(ColumnNames.BASE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_MITAD As String
			Get
				If Me.IsColumnNull(ColumnNames.MITAD) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.MITAD)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.MITAD)
				Else
					Me.MITAD = MyBase.SetIntegerAsString(ColumnNames.MITAD, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_DIVISION As String
			Get
				If Me.IsColumnNull(ColumnNames.DIVISION) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.DIVISION)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.DIVISION)
				Else
					Me.DIVISION = MyBase.SetIntegerAsString(ColumnNames.DIVISION, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text such as "3.5" passes through SetDecimalAsString and then the overridable
		''' PERSONAS setter, in that order.
		''' </summary>
		Public Overridable Property s_PERSONAS As String
			Get
				If Me.IsColumnNull(ColumnNames.PERSONAS) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.PERSONAS)
				End If
			End Get
			Set(ByVal Value As String)
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.PERSONAS)
				Else
					Me.PERSONAS = MyBase.SetDecimalAsString(ColumnNames.PERSONAS, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Last of the 24 string accessors. Like the others, it has a getter that checks null first
		''' and a setter that checks for empty first.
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
				If Value = String.Empty Then
					Me.SetColumnNull(ColumnNames.IMPRESO)
				Else
					Me.IMPRESO = MyBase.SetIntegerAsString(ColumnNames.IMPRESO, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
	''' <summary>
	''' Created on the first read and reused afterwards, so chained filter calls on Where all land
	''' on one WhereClause bound to this entity. FlushData sets the backing field back to Nothing,
	''' which makes the next read start over.
	''' </summary>
	Public ReadOnly Property [Where]() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If
			Return _whereClause
		End Get
	End Property
	
    ''' <summary>
    ''' Holds the single WhereClause for this entity between flushes. It is Nothing until Where is
    ''' first read.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing			
	''' <summary>
	''' Offers two ways to add equality filters. The cached properties on this class register each
	''' column's parameter at most once per reset. TearOff registers a new parameter on every read,
	''' which is how two conditions on the same column are built.
	''' </summary>
	Public class WhereClause

        ''' <summary>
        ''' The entity is typed as BusinessEntity, so only its Query member is used here. The nested
        ''' tear-off class reaches this private field through its clause reference.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Builds one tear-off object on the first read and returns that same object afterwards.
		''' Each read of one of its properties still adds a new parameter.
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
		''' Each getter builds a WhereParameter for one column, with the Equal operand and a new
		''' instance of that column's SqlParameter. It registers the parameter on the entity's Query
		''' and returns it so the caller can go on to set its value.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property ID() As WhereParameter
				Get
					' Reading TearOff.ID twice yields two separate WhereParameter objects, both
					' registered, each with its own SqlParameter.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ID, Parameters.ID, WhereParameter.Operand.Equal)
					' AddWhereParemeter is the base Query method's own spelling. The parameter is
					' registered here, before the caller has set any value on it.
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUMERO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMERO, Parameters.NUMERO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property REFERENCIA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DESCRIPCION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALOR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CANTIDAD() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DESCUENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TARIFAIVA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUMEROREMISION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMEROREMISION, Parameters.NUMEROREMISION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ENSAMBLADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ENSAMBLADO, Parameters.ENSAMBLADO, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property NUMEROPEDIDO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NUMEROPEDIDO, Parameters.NUMEROPEDIDO, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property UNIDADMEDIDA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SERIE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SERIE, Parameters.SERIE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DOLARES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DOLARES, Parameters.DOLARES, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property DESCRIPCIONDOS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DESCRIPCIONDOS, Parameters.DESCRIPCIONDOS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BASE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BASE, Parameters.BASE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property MITAD() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.MITAD, Parameters.MITAD, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DIVISION() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DIVISION, Parameters.DIVISION, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PERSONAS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PERSONAS, Parameters.PERSONAS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property IMPRESO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.IMPRESO, Parameters.IMPRESO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' Set once by the constructor. It links the tear-off back to its clause and, through
			''' that, to the entity's Query.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' The first read goes through TearOff.ID, which registers the parameter. Later reads
		''' return the cached instance without registering again, until WhereClauseReset clears the
		''' cache.
		''' </summary>
		Public ReadOnly Property ID() As WhereParameter 
			Get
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

		''' <summary>
		''' Same caching as the ID filter. Repeated reads of Where.NUMEROREMISION configure one
		''' shared condition instead of stacking new ones.
		''' </summary>
		Public ReadOnly Property NUMEROREMISION() As WhereParameter 
			Get
				If _NUMEROREMISION_W Is Nothing Then
					_NUMEROREMISION_W = TearOff.NUMEROREMISION
				End If
				Return _NUMEROREMISION_W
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

		Public ReadOnly Property SERIE() As WhereParameter 
			Get
				If _SERIE_W Is Nothing Then
					_SERIE_W = TearOff.SERIE
				End If
				Return _SERIE_W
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

		Public ReadOnly Property DESCRIPCIONDOS() As WhereParameter 
			Get
				If _DESCRIPCIONDOS_W Is Nothing Then
					_DESCRIPCIONDOS_W = TearOff.DESCRIPCIONDOS
				End If
				Return _DESCRIPCIONDOS_W
			End Get
		End Property

		Public ReadOnly Property BASE() As WhereParameter 
			Get
				If _BASE_W Is Nothing Then
					_BASE_W = TearOff.BASE
				End If
				Return _BASE_W
			End Get
		End Property

		Public ReadOnly Property MITAD() As WhereParameter 
			Get
				If _MITAD_W Is Nothing Then
					_MITAD_W = TearOff.MITAD
				End If
				Return _MITAD_W
			End Get
		End Property

		Public ReadOnly Property DIVISION() As WhereParameter 
			Get
				If _DIVISION_W Is Nothing Then
					_DIVISION_W = TearOff.DIVISION
				End If
				Return _DIVISION_W
			End Get
		End Property

		Public ReadOnly Property PERSONAS() As WhereParameter 
			Get
				If _PERSONAS_W Is Nothing Then
					_PERSONAS_W = TearOff.PERSONAS
				End If
				Return _PERSONAS_W
			End Get
		End Property

		Public ReadOnly Property IMPRESO() As WhereParameter 
			Get
				If _IMPRESO_W Is Nothing Then
					_IMPRESO_W = TearOff.IMPRESO
				End If
				Return _IMPRESO_W
			End Get
		End Property

		''' <summary>
		''' One cache slot per column, each Nothing until its property is first read and again after
		''' WhereClauseReset.
		''' </summary>
		Private _ID_W As WhereParameter = Nothing
		Private _NUMERO_W As WhereParameter = Nothing
		Private _REFERENCIA_W As WhereParameter = Nothing
		Private _DESCRIPCION_W As WhereParameter = Nothing
		Private _VALOR_W As WhereParameter = Nothing
		Private _CANTIDAD_W As WhereParameter = Nothing
		Private _DESCUENTO_W As WhereParameter = Nothing
		Private _TARIFAIVA_W As WhereParameter = Nothing
		Private _NUMEROREMISION_W As WhereParameter = Nothing
		Private _ENSAMBLADO_W As WhereParameter = Nothing
		Private _ANULADO_W As WhereParameter = Nothing
		Private _NUMEROPEDIDO_W As WhereParameter = Nothing
		Private _CCOSTOS_W As WhereParameter = Nothing
		Private _UNIDADMEDIDA_W As WhereParameter = Nothing
		Private _SERIE_W As WhereParameter = Nothing
		Private _DOLARES_W As WhereParameter = Nothing
		Private _CODIGOPROD_W As WhereParameter = Nothing
		Private _PLANPROD_W As WhereParameter = Nothing
		Private _DESCRIPCIONDOS_W As WhereParameter = Nothing
		Private _BASE_W As WhereParameter = Nothing
		Private _MITAD_W As WhereParameter = Nothing
		Private _DIVISION_W As WhereParameter = Nothing
		Private _PERSONAS_W As WhereParameter = Nothing
		Private _IMPRESO_W As WhereParameter = Nothing

		''' <summary>
		''' Clears every per-column cache and then flushes the Query's where parameters, so both are
		''' emptied together. After a reset, reading ID registers a brand-new parameter instead of
		''' returning the old instance.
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
			_NUMEROREMISION_W = Nothing
			_ENSAMBLADO_W = Nothing
			_ANULADO_W = Nothing
			_NUMEROPEDIDO_W = Nothing
			_CCOSTOS_W = Nothing
			_UNIDADMEDIDA_W = Nothing
			_SERIE_W = Nothing
			_DOLARES_W = Nothing
			_CODIGOPROD_W = Nothing
			_PLANPROD_W = Nothing
			_DESCRIPCIONDOS_W = Nothing
			_BASE_W = Nothing
			_MITAD_W = Nothing
			_DIVISION_W = Nothing
			_PERSONAS_W = Nothing
			_IMPRESO_W = Nothing
				' Both steps are needed. Setting the fields to Nothing calls nothing on the Query,
				' so without this flush the earlier conditions would stay registered there.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class	
	#End Region	

	#Region "Aggregate Clause"
	''' <summary>
	''' Built lazily and cached like Where, and likewise discarded by FlushData.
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
    ''' Holds the single AggregateClause between flushes. It is Nothing until Aggregate is first
    ''' read.
    ''' </summary>
    Private _aggregateClause AS AggregateClause = Nothing					
	''' <summary>
	''' Mirrors WhereClause for aggregate selections. Cached properties add one AggregateParameter
	''' per column until reset, and TearOff adds a new one on every read. AggregateParameter takes
	''' no operand, only the column name and its SqlParameter.
	''' </summary>
	Public class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' One tear-off object per clause. Only reading its properties, not this property, adds
		''' anything to the Query.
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
		''' Each getter registers a fresh AggregateParameter on the entity's Query through
		''' AddAggregateParameter and returns it for further setup by the caller.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
				
			Public ReadOnly Property ID() As AggregateParameter
				Get
					' The local is named where, as in the filter code, but it holds an aggregate
					' parameter and is registered with AddAggregateParameter.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ID, Parameters.ID)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUMERO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMERO, Parameters.NUMERO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property REFERENCIA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.REFERENCIA, Parameters.REFERENCIA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DESCRIPCION() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCRIPCION, Parameters.DESCRIPCION)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALOR() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CANTIDAD() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CANTIDAD, Parameters.CANTIDAD)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DESCUENTO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCUENTO, Parameters.DESCUENTO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property TARIFAIVA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.TARIFAIVA, Parameters.TARIFAIVA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUMEROREMISION() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMEROREMISION, Parameters.NUMEROREMISION)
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

			Public ReadOnly Property ANULADO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ANULADO, Parameters.ANULADO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property NUMEROPEDIDO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NUMEROPEDIDO, Parameters.NUMEROPEDIDO)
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

			Public ReadOnly Property UNIDADMEDIDA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.UNIDADMEDIDA, Parameters.UNIDADMEDIDA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SERIE() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SERIE, Parameters.SERIE)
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

			Public ReadOnly Property DESCRIPCIONDOS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DESCRIPCIONDOS, Parameters.DESCRIPCIONDOS)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property BASE() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BASE, Parameters.BASE)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property MITAD() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.MITAD, Parameters.MITAD)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property DIVISION() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DIVISION, Parameters.DIVISION)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PERSONAS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PERSONAS, Parameters.PERSONAS)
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


			''' <summary>
			''' Back-reference to the owning clause, used only to reach its entity's Query.
			''' </summary>
			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' Caches the first tear-off result, so Aggregate.ID read repeatedly adds a single
		''' aggregate for ID until AggregateClauseReset runs.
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

		Public ReadOnly Property NUMEROREMISION() As AggregateParameter 
			Get
				If _NUMEROREMISION_W Is Nothing Then
					_NUMEROREMISION_W = TearOff.NUMEROREMISION
				End If
				Return _NUMEROREMISION_W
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

		Public ReadOnly Property SERIE() As AggregateParameter 
			Get
				If _SERIE_W Is Nothing Then
					_SERIE_W = TearOff.SERIE
				End If
				Return _SERIE_W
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

		Public ReadOnly Property DESCRIPCIONDOS() As AggregateParameter 
			Get
				If _DESCRIPCIONDOS_W Is Nothing Then
					_DESCRIPCIONDOS_W = TearOff.DESCRIPCIONDOS
				End If
				Return _DESCRIPCIONDOS_W
			End Get
		End Property

		Public ReadOnly Property BASE() As AggregateParameter 
			Get
				If _BASE_W Is Nothing Then
					_BASE_W = TearOff.BASE
				End If
				Return _BASE_W
			End Get
		End Property

		Public ReadOnly Property MITAD() As AggregateParameter 
			Get
				If _MITAD_W Is Nothing Then
					_MITAD_W = TearOff.MITAD
				End If
				Return _MITAD_W
			End Get
		End Property

		Public ReadOnly Property DIVISION() As AggregateParameter 
			Get
				If _DIVISION_W Is Nothing Then
					_DIVISION_W = TearOff.DIVISION
				End If
				Return _DIVISION_W
			End Get
		End Property

		Public ReadOnly Property PERSONAS() As AggregateParameter 
			Get
				If _PERSONAS_W Is Nothing Then
					_PERSONAS_W = TearOff.PERSONAS
				End If
				Return _PERSONAS_W
			End Get
		End Property

		Public ReadOnly Property IMPRESO() As AggregateParameter 
			Get
				If _IMPRESO_W Is Nothing Then
					_IMPRESO_W = TearOff.IMPRESO
				End If
				Return _IMPRESO_W
			End Get
		End Property

		''' <summary>
		''' These fields reuse the _W suffix from the where clause but hold AggregateParameter
		''' objects and belong only to this class.
		''' </summary>
		Private _ID_W As AggregateParameter = Nothing
		Private _NUMERO_W As AggregateParameter = Nothing
		Private _REFERENCIA_W As AggregateParameter = Nothing
		Private _DESCRIPCION_W As AggregateParameter = Nothing
		Private _VALOR_W As AggregateParameter = Nothing
		Private _CANTIDAD_W As AggregateParameter = Nothing
		Private _DESCUENTO_W As AggregateParameter = Nothing
		Private _TARIFAIVA_W As AggregateParameter = Nothing
		Private _NUMEROREMISION_W As AggregateParameter = Nothing
		Private _ENSAMBLADO_W As AggregateParameter = Nothing
		Private _ANULADO_W As AggregateParameter = Nothing
		Private _NUMEROPEDIDO_W As AggregateParameter = Nothing
		Private _CCOSTOS_W As AggregateParameter = Nothing
		Private _UNIDADMEDIDA_W As AggregateParameter = Nothing
		Private _SERIE_W As AggregateParameter = Nothing
		Private _DOLARES_W As AggregateParameter = Nothing
		Private _CODIGOPROD_W As AggregateParameter = Nothing
		Private _PLANPROD_W As AggregateParameter = Nothing
		Private _DESCRIPCIONDOS_W As AggregateParameter = Nothing
		Private _BASE_W As AggregateParameter = Nothing
		Private _MITAD_W As AggregateParameter = Nothing
		Private _DIVISION_W As AggregateParameter = Nothing
		Private _PERSONAS_W As AggregateParameter = Nothing
		Private _IMPRESO_W As AggregateParameter = Nothing

		''' <summary>
		''' Empties all 24 cache slots and then the Query's aggregate list, keeping the two in step
		''' the same way WhereClauseReset does for filters.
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
		_NUMEROREMISION_W = Nothing
		_ENSAMBLADO_W = Nothing
		_ANULADO_W = Nothing
		_NUMEROPEDIDO_W = Nothing
		_CCOSTOS_W = Nothing
		_UNIDADMEDIDA_W = Nothing
		_SERIE_W = Nothing
		_DOLARES_W = Nothing
		_CODIGOPROD_W = Nothing
		_PLANPROD_W = Nothing
		_DESCRIPCIONDOS_W = Nothing
		_BASE_W = Nothing
		_MITAD_W = Nothing
		_DIVISION_W = Nothing
		_PERSONAS_W = Nothing
		_IMPRESO_W = Nothing
				' Without this flush, aggregates registered before the reset would remain on the
				' Query even though no field here points to them any more.
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	
	#End Region	
	
	Protected Overrides Function GetInsertCommand() As IDbCommand
			
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESFACTURASTMPInsert]"				

		' The same helper feeds update, so insert and update always send an identical set of
		' parameters apart from the direction of @ID.
		Me.CreateParameters(cmd)
		
		Dim p As SqlParameter
		' Looks the parameter up by name. Parameters.ID is read here only for its name "@ID"; that
		' throwaway SqlParameter is never added to the command.
		p = cmd.Parameters(Parameters.ID.ParameterName)
		' Input is the default direction. Without this line the row's ID would only be sent to the
		' procedure, and no value could come back through @ID.
		p.Direction = ParameterDirection.Output

		Return cmd
	
	End Function
	
	Protected Overrides Function GetUpdateCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESFACTURASTMPUpdate]"				

		Me.CreateParameters(cmd)
	
		Return cmd
	
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDETALLESFACTURASTMPDelete]"				

		Dim p As SqlParameter

		' Add returns the parameter it was given, so p can still be configured after it is already
		' in the collection.
		p = cmd.Parameters.Add(Parameters.ID)
		p.SourceColumn = ColumnNames.ID
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one input parameter per column in a fixed order. Each gets a SourceColumn naming the
	''' DataRow column and SourceVersion Current, so an adapter reads the row's current values. For
	''' stored procedures SqlClient passes arguments by parameter name, so this order does not have
	''' to follow the procedure's own declaration.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Each Parameters getter returns a new SqlParameter. That is what lets insert and update
		' each build their own set without hitting a parameter already owned by another
		' collection.
		p = cmd.Parameters.Add(Parameters.ID)
		p.SourceColumn = ColumnNames.ID
		' Current means the values as edited in the row, not the values originally loaded, are the
		' ones bound to the procedure.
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

		p = cmd.Parameters.Add(Parameters.NUMEROREMISION)
		p.SourceColumn = ColumnNames.NUMEROREMISION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ENSAMBLADO)
		p.SourceColumn = ColumnNames.ENSAMBLADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ANULADO)
		p.SourceColumn = ColumnNames.ANULADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NUMEROPEDIDO)
		p.SourceColumn = ColumnNames.NUMEROPEDIDO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.UNIDADMEDIDA)
		p.SourceColumn = ColumnNames.UNIDADMEDIDA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SERIE)
		p.SourceColumn = ColumnNames.SERIE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DOLARES)
		p.SourceColumn = ColumnNames.DOLARES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CODIGOPROD)
		p.SourceColumn = ColumnNames.CODIGOPROD
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PLANPROD)
		p.SourceColumn = ColumnNames.PLANPROD
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DESCRIPCIONDOS)
		p.SourceColumn = ColumnNames.DESCRIPCIONDOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.BASE)
		p.SourceColumn = ColumnNames.BASE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.MITAD)
		p.SourceColumn = ColumnNames.MITAD
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DIVISION)
		p.SourceColumn = ColumnNames.DIVISION
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PERSONAS)
		p.SourceColumn = ColumnNames.PERSONAS
		p.SourceVersion = DataRowVersion.Current

		' Last of the 24. A new column needs matching entries here, in Parameters, ColumnNames,
		' PropertyNames, both lookup tables and the property and clause regions, or it will not
		' reach the procedures.
		p = cmd.Parameters.Add(Parameters.IMPRESO)
		p.SourceColumn = ColumnNames.IMPRESO
		p.SourceVersion = DataRowVersion.Current


	End Sub
	
End Class
