' Maps rows of the TBLMOVIMIENTOS table, keyed by BODEGA, MES, CCOSTOS and REFERENCIA, onto a
' dOOdads SqlClientEntity that reads and writes only through stored procedures whose names start
' with proc_TBLMOVIMIENTOS. Loading goes through LoadAll or LoadByPrimaryKey, which hand
' LoadFromSql a ListDictionary keyed by SqlParameter objects. Saving goes through the insert,
' update and delete commands, whose parameters are bound to row columns by SourceColumn. Typed
' properties and their s_ text twins read and write the current row by column name, and the text
' forms turn empty text into database null. Ad hoc queries are built by reading members of Where
' and Aggregate, which register parameters on the entity's Query; FlushData drops both clause
' objects so a later query starts with fresh ones.
Option Strict On
Option Explicit On 

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads


''' <summary>
''' Cannot be created directly, so a concrete subclass supplies the instance. Most members here are
''' Overridable, so that subclass can replace loading, property access or key loading while keeping
''' the command and parameter wiring defined below.
''' </summary>
Public MustInherit Class _TBLMOVIMIENTOS
	Inherits SqlClientEntity

	''' <summary>
	''' Both the query source and the mapping name are set to the bare table name, the same stem
	''' every stored procedure name in this class uses. These strings and the procedure names are
	''' written separately, so renaming the table means editing each of them.
	''' </summary>
	Public Sub New() 
		Me.QuerySource = "TBLMOVIMIENTOS"
		Me.MappingName = "TBLMOVIMIENTOS"
	End Sub

	''' <summary>
	''' Adds nothing to the base call, so no column of the new row is given a value here. The insert
	''' command sends all 21 columns from the row, so anything a caller leaves unset goes out as
	''' whatever the row holds.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Both clause objects are dropped before the base flush. The next read of Where or Aggregate
	''' then builds a new clause whose per-column caches are empty; keeping the old ones would hand
	''' back parameters cached for the earlier query.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	' -sd-
	' 	Function Name:	LoadAll
	' Parameters:	none
	' Result: Boolean
	' -ed-
	Public Function LoadAll() As Boolean
	
		' Nothing is passed because the load-all procedure takes no values from this entity;
		' unlike LoadByPrimaryKey, no ListDictionary is built.
		Dim parameters As ListDictionary = Nothing
		
		
    	' The command text is the SchemaStoredProcedure prefix followed by the procedure name, the
    	' whole wrapped in one pair of square brackets. The Boolean is returned unchanged from
    	' LoadFromSql; this method inspects nothing itself.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSLoadAll]", parameters, CommandType.StoredProcedure)

	End Function

	' -sd-
	' 	Function Name:	LoadByPrimaryKey
	' Parameters:	@BODEGA, @MES, @CCOSTOS, @REFERENCIA
	' Result: Boolean
	' -ed-
	Public Overridable Function LoadByPrimaryKey(ByVal BODEGA As String, ByVal MES As String, ByVal CCOSTOS As String, ByVal REFERENCIA As String) As Boolean

		' The four arguments are the same four columns the delete command sends as its key. Each
		' is keyed by a freshly built SqlParameter from the Parameters class, which carries the
		' name, the VarChar type and the size (3, 6, 20 and 20) for that column.
		Dim parameters As ListDictionary = New ListDictionary()
		' Example: LoadByPrimaryKey(b, m, c, r) builds four entries, @BODEGA to b, @MES to m,
		' @CCOSTOS to c and @REFERENCIA to r. ListDictionary accepts Nothing as a value, so a
		' Nothing argument is stored rather than rejected at this point.
		parameters.Add(_TBLMOVIMIENTOS.Parameters.BODEGA, BODEGA)
		parameters.Add(_TBLMOVIMIENTOS.Parameters.MES, MES)
		parameters.Add(_TBLMOVIMIENTOS.Parameters.CCOSTOS, CCOSTOS)
		parameters.Add(_TBLMOVIMIENTOS.Parameters.REFERENCIA, REFERENCIA)

		' Same bracketed, schema-prefixed naming as LoadAll. The Boolean comes straight from
		' LoadFromSql, and this method adds no check of how many rows came back.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#Region "Parameters"
	''' <summary>
	''' Builds the SqlParameter templates shared by the load, where, aggregate and save paths. Every
	''' getter returns a new object, and this matters because ADO.NET lets one SqlParameter belong
	''' to only one parameter collection; a single cached instance could not be added to the insert,
	''' update and delete commands alike.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property BODEGA As SqlParameter
			Get
				' Size 3 is the most characters transmitted for this input parameter. The column
				' width is fixed here and nowhere else in this class.
				Return New SqlParameter("@BODEGA", SqlDbType.VarChar, 3)
			End Get
		End Property
		
		Public Shared ReadOnly Property MES As SqlParameter
			Get
				' Size 6 for MES; like the other key parameters, it is sent as VarChar text rather
				' than a numeric or date type.
				Return New SqlParameter("@MES", SqlDbType.VarChar, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property CCOSTOS As SqlParameter
			Get
				' CCOSTOS and REFERENCIA both allow 20 characters, so together with BODEGA and MES
				' the key parameters have widths 3, 6, 20 and 20.
				Return New SqlParameter("@CCOSTOS", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property REFERENCIA As SqlParameter
			Get
				Return New SqlParameter("@REFERENCIA", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property SALDOINICIAL As SqlParameter
			Get
				' The Decimal parameters are all created with size 0, and no Precision or Scale is
				' set here, so these getters fix only SqlDbType.Decimal and the parameter name.
				Return New SqlParameter("@SALDOINICIAL", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property COSTOINICIAL As SqlParameter
			Get
				Return New SqlParameter("@COSTOINICIAL", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property VENTAS As SqlParameter
			Get
				Return New SqlParameter("@VENTAS", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property COMPRAS As SqlParameter
			Get
				Return New SqlParameter("@COMPRAS", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property ENTRADASESPECIALES As SqlParameter
			Get
				Return New SqlParameter("@ENTRADASESPECIALES", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property SALIDASESPECIALES As SqlParameter
			Get
				Return New SqlParameter("@SALIDASESPECIALES", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property VALORVENTAS As SqlParameter
			Get
				Return New SqlParameter("@VALORVENTAS", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property VALORCOMPRAS As SqlParameter
			Get
				Return New SqlParameter("@VALORCOMPRAS", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property COSTOPONDERADOFINAL As SqlParameter
			Get
				Return New SqlParameter("@COSTOPONDERADOFINAL", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property PROVEEDORULTIMACOMPRA As SqlParameter
			Get
				' The only VarChar parameter outside the key; it has the same 20-character width
				' as CCOSTOS and REFERENCIA.
				Return New SqlParameter("@PROVEEDORULTIMACOMPRA", SqlDbType.VarChar, 20)
			End Get
		End Property
		
		Public Shared ReadOnly Property FECHAULTIMACOMPRA As SqlParameter
			Get
				' The only DateTime parameter. SqlDbType.DateTime maps to the SQL Server datetime
				' type, whose range is narrower than that of .NET DateTime, so DateTime.MinValue
				' cannot be sent through it.
				Return New SqlParameter("@FECHAULTIMACOMPRA", SqlDbType.DateTime, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property VALORULTIMACOMPRA As SqlParameter
			Get
				Return New SqlParameter("@VALORULTIMACOMPRA", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property RESERVASCLIENTE As SqlParameter
			Get
				Return New SqlParameter("@RESERVASCLIENTE", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property COSTOINICIALAJUSTADO As SqlParameter
			Get
				Return New SqlParameter("@COSTOINICIALAJUSTADO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property COSTOPONDERADOFINALAJUSTADO As SqlParameter
			Get
				Return New SqlParameter("@COSTOPONDERADOFINALAJUSTADO", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property COSTOINICIALAJUSTADOMES As SqlParameter
			Get
				Return New SqlParameter("@COSTOINICIALAJUSTADOMES", SqlDbType.Decimal, 0)
			End Get
		End Property
		
		Public Shared ReadOnly Property RESERVASINICIAL As SqlParameter
			Get
				' The last of the 21 parameters. The same column order is kept in ColumnNames,
				' PropertyNames, both lookup tables and CreateParameters, which makes a missing
				' entry easy to spot when a column is added.
				Return New SqlParameter("@RESERVASINICIAL", SqlDbType.Decimal, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names, used as the key for every get, set, null test, where and aggregate
	''' parameter, and SourceColumn binding. Each one is spelled exactly like its property name, so
	''' the two lookup tables below map each of the 21 names to itself.
	''' </summary>
	Public class ColumnNames
		
		Public Const BODEGA As String = "BODEGA"
		Public Const MES As String = "MES"
		Public Const CCOSTOS As String = "CCOSTOS"
		Public Const REFERENCIA As String = "REFERENCIA"
		Public Const SALDOINICIAL As String = "SALDOINICIAL"
		Public Const COSTOINICIAL As String = "COSTOINICIAL"
		Public Const VENTAS As String = "VENTAS"
		Public Const COMPRAS As String = "COMPRAS"
		Public Const ENTRADASESPECIALES As String = "ENTRADASESPECIALES"
		Public Const SALIDASESPECIALES As String = "SALIDASESPECIALES"
		Public Const VALORVENTAS As String = "VALORVENTAS"
		Public Const VALORCOMPRAS As String = "VALORCOMPRAS"
		Public Const COSTOPONDERADOFINAL As String = "COSTOPONDERADOFINAL"
		Public Const PROVEEDORULTIMACOMPRA As String = "PROVEEDORULTIMACOMPRA"
		Public Const FECHAULTIMACOMPRA As String = "FECHAULTIMACOMPRA"
		Public Const VALORULTIMACOMPRA As String = "VALORULTIMACOMPRA"
		Public Const RESERVASCLIENTE As String = "RESERVASCLIENTE"
		Public Const COSTOINICIALAJUSTADO As String = "COSTOINICIALAJUSTADO"
		Public Const COSTOPONDERADOFINALAJUSTADO As String = "COSTOPONDERADOFINALAJUSTADO"
		Public Const COSTOINICIALAJUSTADOMES As String = "COSTOINICIALAJUSTADOMES"
		Public Const RESERVASINICIAL As String = "RESERVASINICIAL"


		''' <summary>
		''' Shared by every instance of every subclass. It stays Nothing until the first
		''' ToPropertyName call fills it, and this class never clears it afterwards.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
		
		''' <summary>
		''' Fills the table on first use and then answers by lookup. Hashtable's default comparer is
		''' case-sensitive and a missing key yields Nothing, so ToPropertyName("VENTAS") returns
		''' "VENTAS", while ToPropertyName("ventas") or any unlisted name returns Nothing rather
		''' than raising an error.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The Nothing test limits the fill to the first call; later calls go straight to the
			' lookup.
			If ht Is Nothing Then

				ht = new Hashtable
				
				' The entries are set with the indexer rather than Add, so a repeated key would
				' overwrite its earlier entry instead of throwing.
				ht(_TBLMOVIMIENTOS.ColumnNames.BODEGA) = _TBLMOVIMIENTOS.PropertyNames.BODEGA
				ht(_TBLMOVIMIENTOS.ColumnNames.MES) = _TBLMOVIMIENTOS.PropertyNames.MES
				ht(_TBLMOVIMIENTOS.ColumnNames.CCOSTOS) = _TBLMOVIMIENTOS.PropertyNames.CCOSTOS
				ht(_TBLMOVIMIENTOS.ColumnNames.REFERENCIA) = _TBLMOVIMIENTOS.PropertyNames.REFERENCIA
				ht(_TBLMOVIMIENTOS.ColumnNames.SALDOINICIAL) = _TBLMOVIMIENTOS.PropertyNames.SALDOINICIAL
				ht(_TBLMOVIMIENTOS.ColumnNames.COSTOINICIAL) = _TBLMOVIMIENTOS.PropertyNames.COSTOINICIAL
				ht(_TBLMOVIMIENTOS.ColumnNames.VENTAS) = _TBLMOVIMIENTOS.PropertyNames.VENTAS
				ht(_TBLMOVIMIENTOS.ColumnNames.COMPRAS) = _TBLMOVIMIENTOS.PropertyNames.COMPRAS
				ht(_TBLMOVIMIENTOS.ColumnNames.ENTRADASESPECIALES) = _TBLMOVIMIENTOS.PropertyNames.ENTRADASESPECIALES
				ht(_TBLMOVIMIENTOS.ColumnNames.SALIDASESPECIALES) = _TBLMOVIMIENTOS.PropertyNames.SALIDASESPECIALES
				ht(_TBLMOVIMIENTOS.ColumnNames.VALORVENTAS) = _TBLMOVIMIENTOS.PropertyNames.VALORVENTAS
				ht(_TBLMOVIMIENTOS.ColumnNames.VALORCOMPRAS) = _TBLMOVIMIENTOS.PropertyNames.VALORCOMPRAS
				ht(_TBLMOVIMIENTOS.ColumnNames.COSTOPONDERADOFINAL) = _TBLMOVIMIENTOS.PropertyNames.COSTOPONDERADOFINAL
				ht(_TBLMOVIMIENTOS.ColumnNames.PROVEEDORULTIMACOMPRA) = _TBLMOVIMIENTOS.PropertyNames.PROVEEDORULTIMACOMPRA
				ht(_TBLMOVIMIENTOS.ColumnNames.FECHAULTIMACOMPRA) = _TBLMOVIMIENTOS.PropertyNames.FECHAULTIMACOMPRA
				ht(_TBLMOVIMIENTOS.ColumnNames.VALORULTIMACOMPRA) = _TBLMOVIMIENTOS.PropertyNames.VALORULTIMACOMPRA
				ht(_TBLMOVIMIENTOS.ColumnNames.RESERVASCLIENTE) = _TBLMOVIMIENTOS.PropertyNames.RESERVASCLIENTE
				ht(_TBLMOVIMIENTOS.ColumnNames.COSTOINICIALAJUSTADO) = _TBLMOVIMIENTOS.PropertyNames.COSTOINICIALAJUSTADO
				ht(_TBLMOVIMIENTOS.ColumnNames.COSTOPONDERADOFINALAJUSTADO) = _TBLMOVIMIENTOS.PropertyNames.COSTOPONDERADOFINALAJUSTADO
				ht(_TBLMOVIMIENTOS.ColumnNames.COSTOINICIALAJUSTADOMES) = _TBLMOVIMIENTOS.PropertyNames.COSTOINICIALAJUSTADOMES
				ht(_TBLMOVIMIENTOS.ColumnNames.RESERVASINICIAL) = _TBLMOVIMIENTOS.PropertyNames.RESERVASINICIAL

			End If

			' Option Strict On requires this explicit CType from the Object stored in the table; a
			' Nothing lookup result converts to a Nothing string.
			Return CType(ht(columnName),String)

		End Function

	End Class
	#End Region
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names of the typed properties below. ToColumnName is the reverse of
	''' ColumnNames.ToPropertyName, and because the spellings are identical both return their input
	''' for any of the 21 known names.
	''' </summary>
	Public class PropertyNames
		
		Public Const BODEGA As String = "BODEGA"
		Public Const MES As String = "MES"
		Public Const CCOSTOS As String = "CCOSTOS"
		Public Const REFERENCIA As String = "REFERENCIA"
		Public Const SALDOINICIAL As String = "SALDOINICIAL"
		Public Const COSTOINICIAL As String = "COSTOINICIAL"
		Public Const VENTAS As String = "VENTAS"
		Public Const COMPRAS As String = "COMPRAS"
		Public Const ENTRADASESPECIALES As String = "ENTRADASESPECIALES"
		Public Const SALIDASESPECIALES As String = "SALIDASESPECIALES"
		Public Const VALORVENTAS As String = "VALORVENTAS"
		Public Const VALORCOMPRAS As String = "VALORCOMPRAS"
		Public Const COSTOPONDERADOFINAL As String = "COSTOPONDERADOFINAL"
		Public Const PROVEEDORULTIMACOMPRA As String = "PROVEEDORULTIMACOMPRA"
		Public Const FECHAULTIMACOMPRA As String = "FECHAULTIMACOMPRA"
		Public Const VALORULTIMACOMPRA As String = "VALORULTIMACOMPRA"
		Public Const RESERVASCLIENTE As String = "RESERVASCLIENTE"
		Public Const COSTOINICIALAJUSTADO As String = "COSTOINICIALAJUSTADO"
		Public Const COSTOPONDERADOFINALAJUSTADO As String = "COSTOPONDERADOFINALAJUSTADO"
		Public Const COSTOINICIALAJUSTADOMES As String = "COSTOINICIALAJUSTADOMES"
		Public Const RESERVASINICIAL As String = "RESERVASINICIAL"


		''' <summary>
		''' A separate table from the one in ColumnNames even though it holds the same pairs, so
		''' each direction fills on its own first call and neither depends on the other having run.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
		
		''' <summary>
		''' Same pattern as ToPropertyName in reverse: fill once, then a case-sensitive lookup. For
		''' example, ToColumnName("s_VENTAS") returns Nothing, because the s_ names are not keys
		''' here.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = new Hashtable
				
				ht(_TBLMOVIMIENTOS.PropertyNames.BODEGA) = _TBLMOVIMIENTOS.ColumnNames.BODEGA
				ht(_TBLMOVIMIENTOS.PropertyNames.MES) = _TBLMOVIMIENTOS.ColumnNames.MES
				ht(_TBLMOVIMIENTOS.PropertyNames.CCOSTOS) = _TBLMOVIMIENTOS.ColumnNames.CCOSTOS
				ht(_TBLMOVIMIENTOS.PropertyNames.REFERENCIA) = _TBLMOVIMIENTOS.ColumnNames.REFERENCIA
				ht(_TBLMOVIMIENTOS.PropertyNames.SALDOINICIAL) = _TBLMOVIMIENTOS.ColumnNames.SALDOINICIAL
				ht(_TBLMOVIMIENTOS.PropertyNames.COSTOINICIAL) = _TBLMOVIMIENTOS.ColumnNames.COSTOINICIAL
				ht(_TBLMOVIMIENTOS.PropertyNames.VENTAS) = _TBLMOVIMIENTOS.ColumnNames.VENTAS
				ht(_TBLMOVIMIENTOS.PropertyNames.COMPRAS) = _TBLMOVIMIENTOS.ColumnNames.COMPRAS
				ht(_TBLMOVIMIENTOS.PropertyNames.ENTRADASESPECIALES) = _TBLMOVIMIENTOS.ColumnNames.ENTRADASESPECIALES
				ht(_TBLMOVIMIENTOS.PropertyNames.SALIDASESPECIALES) = _TBLMOVIMIENTOS.ColumnNames.SALIDASESPECIALES
				ht(_TBLMOVIMIENTOS.PropertyNames.VALORVENTAS) = _TBLMOVIMIENTOS.ColumnNames.VALORVENTAS
				ht(_TBLMOVIMIENTOS.PropertyNames.VALORCOMPRAS) = _TBLMOVIMIENTOS.ColumnNames.VALORCOMPRAS
				ht(_TBLMOVIMIENTOS.PropertyNames.COSTOPONDERADOFINAL) = _TBLMOVIMIENTOS.ColumnNames.COSTOPONDERADOFINAL
				ht(_TBLMOVIMIENTOS.PropertyNames.PROVEEDORULTIMACOMPRA) = _TBLMOVIMIENTOS.ColumnNames.PROVEEDORULTIMACOMPRA
				ht(_TBLMOVIMIENTOS.PropertyNames.FECHAULTIMACOMPRA) = _TBLMOVIMIENTOS.ColumnNames.FECHAULTIMACOMPRA
				ht(_TBLMOVIMIENTOS.PropertyNames.VALORULTIMACOMPRA) = _TBLMOVIMIENTOS.ColumnNames.VALORULTIMACOMPRA
				ht(_TBLMOVIMIENTOS.PropertyNames.RESERVASCLIENTE) = _TBLMOVIMIENTOS.ColumnNames.RESERVASCLIENTE
				ht(_TBLMOVIMIENTOS.PropertyNames.COSTOINICIALAJUSTADO) = _TBLMOVIMIENTOS.ColumnNames.COSTOINICIALAJUSTADO
				ht(_TBLMOVIMIENTOS.PropertyNames.COSTOPONDERADOFINALAJUSTADO) = _TBLMOVIMIENTOS.ColumnNames.COSTOPONDERADOFINALAJUSTADO
				ht(_TBLMOVIMIENTOS.PropertyNames.COSTOINICIALAJUSTADOMES) = _TBLMOVIMIENTOS.ColumnNames.COSTOINICIALAJUSTADOMES
				ht(_TBLMOVIMIENTOS.PropertyNames.RESERVASINICIAL) = _TBLMOVIMIENTOS.ColumnNames.RESERVASINICIAL

			End If

			' An unknown property name converts to Nothing here; callers that pass the result on
			' as a column key must handle that case themselves.
			Return CType(ht(propertyName),String)

		End Function

	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ text properties, each one the property name with an s_ prefix. No lookup
	''' table covers them, and both ToColumnName and ToPropertyName return Nothing for them.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const BODEGA As String = "s_BODEGA"
		Public Const MES As String = "s_MES"
		Public Const CCOSTOS As String = "s_CCOSTOS"
		Public Const REFERENCIA As String = "s_REFERENCIA"
		Public Const SALDOINICIAL As String = "s_SALDOINICIAL"
		Public Const COSTOINICIAL As String = "s_COSTOINICIAL"
		Public Const VENTAS As String = "s_VENTAS"
		Public Const COMPRAS As String = "s_COMPRAS"
		Public Const ENTRADASESPECIALES As String = "s_ENTRADASESPECIALES"
		Public Const SALIDASESPECIALES As String = "s_SALIDASESPECIALES"
		Public Const VALORVENTAS As String = "s_VALORVENTAS"
		Public Const VALORCOMPRAS As String = "s_VALORCOMPRAS"
		Public Const COSTOPONDERADOFINAL As String = "s_COSTOPONDERADOFINAL"
		Public Const PROVEEDORULTIMACOMPRA As String = "s_PROVEEDORULTIMACOMPRA"
		Public Const FECHAULTIMACOMPRA As String = "s_FECHAULTIMACOMPRA"
		Public Const VALORULTIMACOMPRA As String = "s_VALORULTIMACOMPRA"
		Public Const RESERVASCLIENTE As String = "s_RESERVASCLIENTE"
		Public Const COSTOINICIALAJUSTADO As String = "s_COSTOINICIALAJUSTADO"
		Public Const COSTOPONDERADOFINALAJUSTADO As String = "s_COSTOPONDERADOFINALAJUSTADO"
		Public Const COSTOINICIALAJUSTADOMES As String = "s_COSTOINICIALAJUSTADOMES"
		Public Const RESERVASINICIAL As String = "s_RESERVASINICIAL"


	End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Each typed property reads and writes the current row through the base typed accessors,
		''' keyed by its ColumnNames constant. Nothing is checked or converted here, so null
		''' handling and type conversion are left to GetString and SetString.
		''' </summary>
		Public Overridable Property BODEGA As String
			Get
				Return MyBase.GetString(ColumnNames.BODEGA)
			End Get
			Set(ByVal Value As String)
				' BODEGA, MES, CCOSTOS and REFERENCIA are the key columns. The update and delete
				' commands bind them with DataRowVersion.Current, so changing one on a loaded row
				' changes which row those commands are sent for.
				MyBase.SetString(ColumnNames.BODEGA, Value)
			End Set
		End Property

		Public Overridable Property MES As String
			Get
				Return MyBase.GetString(ColumnNames.MES)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.MES, Value)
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

		Public Overridable Property REFERENCIA As String
			Get
				Return MyBase.GetString(ColumnNames.REFERENCIA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.REFERENCIA, Value)
			End Set
		End Property

		''' <summary>
		''' Decimal columns go through GetDecimal and SetDecimal. Code that may meet a null cell can
		''' test IsColumnNull first or read s_SALDOINICIAL, which returns empty text for null.
		''' </summary>
		Public Overridable Property SALDOINICIAL As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.SALDOINICIAL)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.SALDOINICIAL, Value)
			End Set
		End Property

		Public Overridable Property COSTOINICIAL As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.COSTOINICIAL)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.COSTOINICIAL, Value)
			End Set
		End Property

		Public Overridable Property VENTAS As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VENTAS)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.VENTAS, Value)
			End Set
		End Property

		Public Overridable Property COMPRAS As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.COMPRAS)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.COMPRAS, Value)
			End Set
		End Property

		Public Overridable Property ENTRADASESPECIALES As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.ENTRADASESPECIALES)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.ENTRADASESPECIALES, Value)
			End Set
		End Property

		Public Overridable Property SALIDASESPECIALES As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.SALIDASESPECIALES)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.SALIDASESPECIALES, Value)
			End Set
		End Property

		Public Overridable Property VALORVENTAS As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VALORVENTAS)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.VALORVENTAS, Value)
			End Set
		End Property

		Public Overridable Property VALORCOMPRAS As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VALORCOMPRAS)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.VALORCOMPRAS, Value)
			End Set
		End Property

		Public Overridable Property COSTOPONDERADOFINAL As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.COSTOPONDERADOFINAL)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.COSTOPONDERADOFINAL, Value)
			End Set
		End Property

		''' <summary>
		''' A string column outside the key. Changing it only alters the value sent by the insert
		''' and update commands; the delete command never reads it.
		''' </summary>
		Public Overridable Property PROVEEDORULTIMACOMPRA As String
			Get
				Return MyBase.GetString(ColumnNames.PROVEEDORULTIMACOMPRA)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.PROVEEDORULTIMACOMPRA, Value)
			End Set
		End Property

		''' <summary>
		''' The only DateTime column. It is read and written through GetDateTime and SetDateTime,
		''' and its text form is s_FECHAULTIMACOMPRA.
		''' </summary>
		Public Overridable Property FECHAULTIMACOMPRA As DateTime
			Get
				Return MyBase.GetDateTime(ColumnNames.FECHAULTIMACOMPRA)
			End Get
			Set(ByVal Value As DateTime)
				MyBase.SetDateTime(ColumnNames.FECHAULTIMACOMPRA, Value)
			End Set
		End Property

		Public Overridable Property VALORULTIMACOMPRA As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.VALORULTIMACOMPRA)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.VALORULTIMACOMPRA, Value)
			End Set
		End Property

		Public Overridable Property RESERVASCLIENTE As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.RESERVASCLIENTE)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.RESERVASCLIENTE, Value)
			End Set
		End Property

		Public Overridable Property COSTOINICIALAJUSTADO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.COSTOINICIALAJUSTADO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.COSTOINICIALAJUSTADO, Value)
			End Set
		End Property

		Public Overridable Property COSTOPONDERADOFINALAJUSTADO As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.COSTOPONDERADOFINALAJUSTADO)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.COSTOPONDERADOFINALAJUSTADO, Value)
			End Set
		End Property

		Public Overridable Property COSTOINICIALAJUSTADOMES As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.COSTOINICIALAJUSTADOMES)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.COSTOINICIALAJUSTADOMES, Value)
			End Set
		End Property

		''' <summary>
		''' The last typed property. Each of the 21 columns has exactly one typed property and one
		''' s_ text property in this class.
		''' </summary>
		Public Overridable Property RESERVASINICIAL As Decimal
			Get
				Return MyBase.GetDecimal(ColumnNames.RESERVASINICIAL)
			End Get
			Set(ByVal Value As Decimal)
				MyBase.SetDecimal(ColumnNames.RESERVASINICIAL, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 
	
		''' <summary>
		''' Text view of the column: a null cell reads back as String.Empty, and writing
		''' String.Empty sets the cell to null. VB's = comparison on strings treats Nothing as equal
		''' to String.Empty, so assigning Nothing also nulls the column.
		''' </summary>
		Public Overridable Property s_BODEGA As String
			Get
				' The null test comes first, so GetStringAsString is only called when the cell
				' holds a value.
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
					' The converted value is assigned through the Overridable BODEGA property
					' rather than stored directly, so a subclass override of BODEGA also runs for
					' text assignments.
					Me.BODEGA = MyBase.SetStringAsString(ColumnNames.BODEGA, Value)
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
					' Same flow as s_BODEGA, so a text value is stored through the MES property
					' and its SqlParameter later allows 6 characters.
					Me.MES = MyBase.SetStringAsString(ColumnNames.MES, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CCOSTOS)
				Else
					Me.CCOSTOS = MyBase.SetStringAsString(ColumnNames.CCOSTOS, Value)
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.REFERENCIA)
				Else
					Me.REFERENCIA = MyBase.SetStringAsString(ColumnNames.REFERENCIA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Decimal text form: GetDecimalAsString formats the value and SetDecimalAsString parses
		''' the text, and the result is then stored through SALDOINICIAL. Text made only of spaces
		''' is not equal to String.Empty, so it goes to the parser instead of nulling the column.
		''' </summary>
		Public Overridable Property s_SALDOINICIAL As String
			Get
				If Me.IsColumnNull(ColumnNames.SALDOINICIAL) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.SALDOINICIAL)
				End If
			End Get
			Set(ByVal Value As String)
				' Round trip: assigning "" nulls SALDOINICIAL, and reading s_SALDOINICIAL
				' afterwards gives "" again, while the typed SALDOINICIAL property then reads a
				' null cell through GetDecimal.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.SALDOINICIAL)
				Else
					Me.SALDOINICIAL = MyBase.SetDecimalAsString(ColumnNames.SALDOINICIAL, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_COSTOINICIAL As String
			Get
				If Me.IsColumnNull(ColumnNames.COSTOINICIAL) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.COSTOINICIAL)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.COSTOINICIAL)
				Else
					Me.COSTOINICIAL = MyBase.SetDecimalAsString(ColumnNames.COSTOINICIAL, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VENTAS As String
			Get
				If Me.IsColumnNull(ColumnNames.VENTAS) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.VENTAS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VENTAS)
				Else
					' As with every decimal column, the parsing result is what reaches VENTAS; any
					' formatting or culture rules sit in SetDecimalAsString, not in this setter.
					Me.VENTAS = MyBase.SetDecimalAsString(ColumnNames.VENTAS, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_COMPRAS As String
			Get
				If Me.IsColumnNull(ColumnNames.COMPRAS) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.COMPRAS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.COMPRAS)
				Else
					Me.COMPRAS = MyBase.SetDecimalAsString(ColumnNames.COMPRAS, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_ENTRADASESPECIALES As String
			Get
				If Me.IsColumnNull(ColumnNames.ENTRADASESPECIALES) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.ENTRADASESPECIALES)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.ENTRADASESPECIALES)
				Else
					Me.ENTRADASESPECIALES = MyBase.SetDecimalAsString(ColumnNames.ENTRADASESPECIALES, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_SALIDASESPECIALES As String
			Get
				If Me.IsColumnNull(ColumnNames.SALIDASESPECIALES) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.SALIDASESPECIALES)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.SALIDASESPECIALES)
				Else
					Me.SALIDASESPECIALES = MyBase.SetDecimalAsString(ColumnNames.SALIDASESPECIALES, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VALORVENTAS As String
			Get
				If Me.IsColumnNull(ColumnNames.VALORVENTAS) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.VALORVENTAS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VALORVENTAS)
				Else
					Me.VALORVENTAS = MyBase.SetDecimalAsString(ColumnNames.VALORVENTAS, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VALORCOMPRAS As String
			Get
				If Me.IsColumnNull(ColumnNames.VALORCOMPRAS) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.VALORCOMPRAS)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VALORCOMPRAS)
				Else
					Me.VALORCOMPRAS = MyBase.SetDecimalAsString(ColumnNames.VALORCOMPRAS, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_COSTOPONDERADOFINAL As String
			Get
				If Me.IsColumnNull(ColumnNames.COSTOPONDERADOFINAL) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.COSTOPONDERADOFINAL)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.COSTOPONDERADOFINAL)
				Else
					Me.COSTOPONDERADOFINAL = MyBase.SetDecimalAsString(ColumnNames.COSTOPONDERADOFINAL, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Uses the string converters, like the four key columns. A value of one or more spaces is
		''' kept as text; only exactly empty text or Nothing becomes null.
		''' </summary>
		Public Overridable Property s_PROVEEDORULTIMACOMPRA As String
			Get
				If Me.IsColumnNull(ColumnNames.PROVEEDORULTIMACOMPRA) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.PROVEEDORULTIMACOMPRA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.PROVEEDORULTIMACOMPRA)
				Else
					Me.PROVEEDORULTIMACOMPRA = MyBase.SetStringAsString(ColumnNames.PROVEEDORULTIMACOMPRA, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Date text passes through GetDateTimeAsString and SetDateTimeAsString, so the accepted
		''' text format and culture are decided there, not here.
		''' </summary>
		Public Overridable Property s_FECHAULTIMACOMPRA As String
			Get
				If Me.IsColumnNull(ColumnNames.FECHAULTIMACOMPRA) Then
					Return String.Empty
				Else
					Return MyBase.GetDateTimeAsString(ColumnNames.FECHAULTIMACOMPRA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FECHAULTIMACOMPRA)
				Else
					' A parsed date is stored through FECHAULTIMACOMPRA and later sent as
					' SqlDbType.DateTime by the insert and update commands.
					Me.FECHAULTIMACOMPRA = MyBase.SetDateTimeAsString(ColumnNames.FECHAULTIMACOMPRA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_VALORULTIMACOMPRA As String
			Get
				If Me.IsColumnNull(ColumnNames.VALORULTIMACOMPRA) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.VALORULTIMACOMPRA)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.VALORULTIMACOMPRA)
				Else
					Me.VALORULTIMACOMPRA = MyBase.SetDecimalAsString(ColumnNames.VALORULTIMACOMPRA, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_RESERVASCLIENTE As String
			Get
				If Me.IsColumnNull(ColumnNames.RESERVASCLIENTE) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.RESERVASCLIENTE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RESERVASCLIENTE)
				Else
					Me.RESERVASCLIENTE = MyBase.SetDecimalAsString(ColumnNames.RESERVASCLIENTE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_COSTOINICIALAJUSTADO As String
			Get
				If Me.IsColumnNull(ColumnNames.COSTOINICIALAJUSTADO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.COSTOINICIALAJUSTADO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.COSTOINICIALAJUSTADO)
				Else
					Me.COSTOINICIALAJUSTADO = MyBase.SetDecimalAsString(ColumnNames.COSTOINICIALAJUSTADO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_COSTOPONDERADOFINALAJUSTADO As String
			Get
				If Me.IsColumnNull(ColumnNames.COSTOPONDERADOFINALAJUSTADO) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.COSTOPONDERADOFINALAJUSTADO)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.COSTOPONDERADOFINALAJUSTADO)
				Else
					Me.COSTOPONDERADOFINALAJUSTADO = MyBase.SetDecimalAsString(ColumnNames.COSTOPONDERADOFINALAJUSTADO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_COSTOINICIALAJUSTADOMES As String
			Get
				If Me.IsColumnNull(ColumnNames.COSTOINICIALAJUSTADOMES) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.COSTOINICIALAJUSTADOMES)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.COSTOINICIALAJUSTADOMES)
				Else
					Me.COSTOINICIALAJUSTADOMES = MyBase.SetDecimalAsString(ColumnNames.COSTOINICIALAJUSTADOMES, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' The last text property; its null-to-empty and empty-to-null rules are the same as for
		''' every other s_ property.
		''' </summary>
		Public Overridable Property s_RESERVASINICIAL As String
			Get
				If Me.IsColumnNull(ColumnNames.RESERVASINICIAL) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.RESERVASINICIAL)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.RESERVASINICIAL)
				Else
					Me.RESERVASINICIAL = MyBase.SetDecimalAsString(ColumnNames.RESERVASINICIAL, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Created on first read and kept until FlushData clears it, so all Where reads in between
    ''' share one clause and its cached per-column conditions.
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
    ''' Lazy in the same way as Where and cleared by the same FlushData call, so where and aggregate
    ''' state are always discarded together.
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
		''' Both fields start as Nothing and go back to Nothing in FlushData; they are the only link
		''' between an entity and its current clause objects.
		''' </summary>
		Private _whereClause As WhereClause = Nothing
	Private _aggregateClause As AggregateClause = Nothing	

     ''' <summary>
     ''' Holds the entity whose Query receives the conditions, a lazily built TearOff helper, and
     ''' one cached WhereParameter per column.
     ''' </summary>
     Public Class WhereClause

        ''' <summary>
        ''' Takes a BusinessEntity rather than this class, so only Query and the other members of
        ''' that base type are used through _entity.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Built once per clause. The helper keeps no per-column state, so sharing one instance
		''' loses nothing.
		''' </summary>
		Public ReadOnly Property TearOff As WhereClause.TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new WhereClause.TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' Each read of any property here makes a brand-new WhereParameter and registers it. For
		''' example, reading TearOff.VENTAS twice puts two VENTAS conditions on the query, which the
		''' cached Where.VENTAS cannot do.
		''' </summary>
		Public Class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub

	
			Public ReadOnly Property BODEGA() As WhereParameter
				Get
					' Every condition starts with the Equal operand and a fresh @BODEGA
					' SqlParameter; the caller changes the operand or the value on the returned
					' object.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.BODEGA, Parameters.BODEGA, WhereParameter.Operand.Equal)
					' Registration happens inside the getter, so merely reading the property adds
					' the condition, even if the returned object is discarded.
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

			Public ReadOnly Property CCOSTOS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property SALDOINICIAL() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SALDOINICIAL, Parameters.SALDOINICIAL, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COSTOINICIAL() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.COSTOINICIAL, Parameters.COSTOINICIAL, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VENTAS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VENTAS, Parameters.VENTAS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COMPRAS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.COMPRAS, Parameters.COMPRAS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ENTRADASESPECIALES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ENTRADASESPECIALES, Parameters.ENTRADASESPECIALES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SALIDASESPECIALES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SALIDASESPECIALES, Parameters.SALIDASESPECIALES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALORVENTAS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VALORVENTAS, Parameters.VALORVENTAS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALORCOMPRAS() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VALORCOMPRAS, Parameters.VALORCOMPRAS, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COSTOPONDERADOFINAL() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.COSTOPONDERADOFINAL, Parameters.COSTOPONDERADOFINAL, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PROVEEDORULTIMACOMPRA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PROVEEDORULTIMACOMPRA, Parameters.PROVEEDORULTIMACOMPRA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHAULTIMACOMPRA() As WhereParameter
				Get
					' The FECHAULTIMACOMPRA condition carries the DateTime parameter, so its
					' comparison value is limited by that SQL type.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.FECHAULTIMACOMPRA, Parameters.FECHAULTIMACOMPRA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALORULTIMACOMPRA() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VALORULTIMACOMPRA, Parameters.VALORULTIMACOMPRA, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RESERVASCLIENTE() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RESERVASCLIENTE, Parameters.RESERVASCLIENTE, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COSTOINICIALAJUSTADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.COSTOINICIALAJUSTADO, Parameters.COSTOINICIALAJUSTADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COSTOPONDERADOFINALAJUSTADO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.COSTOPONDERADOFINALAJUSTADO, Parameters.COSTOPONDERADOFINALAJUSTADO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COSTOINICIALAJUSTADOMES() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.COSTOINICIALAJUSTADOMES, Parameters.COSTOINICIALAJUSTADOMES, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RESERVASINICIAL() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.RESERVASINICIAL, Parameters.RESERVASINICIAL, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' A nested class may read the clause's private _entity, which is how every getter here
			''' reaches the query.
			''' </summary>
			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' The first read creates and registers the condition through TearOff; later reads return
		''' the same object without registering it again. Reading Where.BODEGA three times therefore
		''' leaves a single BODEGA condition on the query.
		''' </summary>
		Public ReadOnly Property BODEGA() As WhereParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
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

		Public ReadOnly Property CCOSTOS() As WhereParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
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

		Public ReadOnly Property SALDOINICIAL() As WhereParameter 
			Get
				If _SALDOINICIAL_W Is Nothing Then
					_SALDOINICIAL_W = TearOff.SALDOINICIAL
				End If
				Return _SALDOINICIAL_W
			End Get
		End Property

		Public ReadOnly Property COSTOINICIAL() As WhereParameter 
			Get
				If _COSTOINICIAL_W Is Nothing Then
					_COSTOINICIAL_W = TearOff.COSTOINICIAL
				End If
				Return _COSTOINICIAL_W
			End Get
		End Property

		Public ReadOnly Property VENTAS() As WhereParameter 
			Get
				If _VENTAS_W Is Nothing Then
					_VENTAS_W = TearOff.VENTAS
				End If
				Return _VENTAS_W
			End Get
		End Property

		Public ReadOnly Property COMPRAS() As WhereParameter 
			Get
				If _COMPRAS_W Is Nothing Then
					_COMPRAS_W = TearOff.COMPRAS
				End If
				Return _COMPRAS_W
			End Get
		End Property

		Public ReadOnly Property ENTRADASESPECIALES() As WhereParameter 
			Get
				If _ENTRADASESPECIALES_W Is Nothing Then
					_ENTRADASESPECIALES_W = TearOff.ENTRADASESPECIALES
				End If
				Return _ENTRADASESPECIALES_W
			End Get
		End Property

		Public ReadOnly Property SALIDASESPECIALES() As WhereParameter 
			Get
				If _SALIDASESPECIALES_W Is Nothing Then
					_SALIDASESPECIALES_W = TearOff.SALIDASESPECIALES
				End If
				Return _SALIDASESPECIALES_W
			End Get
		End Property

		Public ReadOnly Property VALORVENTAS() As WhereParameter 
			Get
				If _VALORVENTAS_W Is Nothing Then
					_VALORVENTAS_W = TearOff.VALORVENTAS
				End If
				Return _VALORVENTAS_W
			End Get
		End Property

		Public ReadOnly Property VALORCOMPRAS() As WhereParameter 
			Get
				If _VALORCOMPRAS_W Is Nothing Then
					_VALORCOMPRAS_W = TearOff.VALORCOMPRAS
				End If
				Return _VALORCOMPRAS_W
			End Get
		End Property

		Public ReadOnly Property COSTOPONDERADOFINAL() As WhereParameter 
			Get
				If _COSTOPONDERADOFINAL_W Is Nothing Then
					_COSTOPONDERADOFINAL_W = TearOff.COSTOPONDERADOFINAL
				End If
				Return _COSTOPONDERADOFINAL_W
			End Get
		End Property

		Public ReadOnly Property PROVEEDORULTIMACOMPRA() As WhereParameter 
			Get
				If _PROVEEDORULTIMACOMPRA_W Is Nothing Then
					_PROVEEDORULTIMACOMPRA_W = TearOff.PROVEEDORULTIMACOMPRA
				End If
				Return _PROVEEDORULTIMACOMPRA_W
			End Get
		End Property

		Public ReadOnly Property FECHAULTIMACOMPRA() As WhereParameter 
			Get
				If _FECHAULTIMACOMPRA_W Is Nothing Then
					_FECHAULTIMACOMPRA_W = TearOff.FECHAULTIMACOMPRA
				End If
				Return _FECHAULTIMACOMPRA_W
			End Get
		End Property

		Public ReadOnly Property VALORULTIMACOMPRA() As WhereParameter 
			Get
				If _VALORULTIMACOMPRA_W Is Nothing Then
					_VALORULTIMACOMPRA_W = TearOff.VALORULTIMACOMPRA
				End If
				Return _VALORULTIMACOMPRA_W
			End Get
		End Property

		Public ReadOnly Property RESERVASCLIENTE() As WhereParameter 
			Get
				If _RESERVASCLIENTE_W Is Nothing Then
					_RESERVASCLIENTE_W = TearOff.RESERVASCLIENTE
				End If
				Return _RESERVASCLIENTE_W
			End Get
		End Property

		Public ReadOnly Property COSTOINICIALAJUSTADO() As WhereParameter 
			Get
				If _COSTOINICIALAJUSTADO_W Is Nothing Then
					_COSTOINICIALAJUSTADO_W = TearOff.COSTOINICIALAJUSTADO
				End If
				Return _COSTOINICIALAJUSTADO_W
			End Get
		End Property

		Public ReadOnly Property COSTOPONDERADOFINALAJUSTADO() As WhereParameter 
			Get
				If _COSTOPONDERADOFINALAJUSTADO_W Is Nothing Then
					_COSTOPONDERADOFINALAJUSTADO_W = TearOff.COSTOPONDERADOFINALAJUSTADO
				End If
				Return _COSTOPONDERADOFINALAJUSTADO_W
			End Get
		End Property

		Public ReadOnly Property COSTOINICIALAJUSTADOMES() As WhereParameter 
			Get
				If _COSTOINICIALAJUSTADOMES_W Is Nothing Then
					_COSTOINICIALAJUSTADOMES_W = TearOff.COSTOINICIALAJUSTADOMES
				End If
				Return _COSTOINICIALAJUSTADOMES_W
			End Get
		End Property

		Public ReadOnly Property RESERVASINICIAL() As WhereParameter 
			Get
				If _RESERVASINICIAL_W Is Nothing Then
					_RESERVASINICIAL_W = TearOff.RESERVASINICIAL
				End If
				Return _RESERVASINICIAL_W
			End Get
		End Property

		''' <summary>
		''' One cache field per column. Each is Nothing until its property is first read, and
		''' WhereClauseReset is the only code that sets them back.
		''' </summary>
		Private _BODEGA_W As WhereParameter = Nothing
		Private _MES_W As WhereParameter = Nothing
		Private _CCOSTOS_W As WhereParameter = Nothing
		Private _REFERENCIA_W As WhereParameter = Nothing
		Private _SALDOINICIAL_W As WhereParameter = Nothing
		Private _COSTOINICIAL_W As WhereParameter = Nothing
		Private _VENTAS_W As WhereParameter = Nothing
		Private _COMPRAS_W As WhereParameter = Nothing
		Private _ENTRADASESPECIALES_W As WhereParameter = Nothing
		Private _SALIDASESPECIALES_W As WhereParameter = Nothing
		Private _VALORVENTAS_W As WhereParameter = Nothing
		Private _VALORCOMPRAS_W As WhereParameter = Nothing
		Private _COSTOPONDERADOFINAL_W As WhereParameter = Nothing
		Private _PROVEEDORULTIMACOMPRA_W As WhereParameter = Nothing
		Private _FECHAULTIMACOMPRA_W As WhereParameter = Nothing
		Private _VALORULTIMACOMPRA_W As WhereParameter = Nothing
		Private _RESERVASCLIENTE_W As WhereParameter = Nothing
		Private _COSTOINICIALAJUSTADO_W As WhereParameter = Nothing
		Private _COSTOPONDERADOFINALAJUSTADO_W As WhereParameter = Nothing
		Private _COSTOINICIALAJUSTADOMES_W As WhereParameter = Nothing
		Private _RESERVASINICIAL_W As WhereParameter = Nothing

		''' <summary>
		''' Both halves are needed. Clearing only these fields would leave the old conditions in the
		''' query, and flushing only the query would let the next read return a cached parameter
		''' that is no longer registered, so its condition would be missing from the query.
		''' </summary>
		Public Sub WhereClauseReset()

		_BODEGA_W = Nothing
		_MES_W = Nothing
		_CCOSTOS_W = Nothing
		_REFERENCIA_W = Nothing
		_SALDOINICIAL_W = Nothing
		_COSTOINICIAL_W = Nothing
		_VENTAS_W = Nothing
		_COMPRAS_W = Nothing
		_ENTRADASESPECIALES_W = Nothing
		_SALIDASESPECIALES_W = Nothing
		_VALORVENTAS_W = Nothing
		_VALORCOMPRAS_W = Nothing
		_COSTOPONDERADOFINAL_W = Nothing
		_PROVEEDORULTIMACOMPRA_W = Nothing
		_FECHAULTIMACOMPRA_W = Nothing
		_VALORULTIMACOMPRA_W = Nothing
		_RESERVASCLIENTE_W = Nothing
		_COSTOINICIALAJUSTADO_W = Nothing
		_COSTOPONDERADOFINALAJUSTADO_W = Nothing
		_COSTOINICIALAJUSTADOMES_W = Nothing
		_RESERVASINICIAL_W = Nothing
			' The flush runs after the fields are cleared. _tearOff is kept because it holds no
			' conditions of its own.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' Set once by the constructor and never replaced, so a clause always feeds the entity it
		''' was created for.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class

    ''' <summary>
    ''' Same shape as WhereClause, except that its parameters go to AddAggregateParameter and carry
    ''' no operand. The local named where in each getter holds an AggregateParameter.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		Public ReadOnly Property TearOff As AggregateClause.TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new AggregateClause.TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' Each read registers a new aggregate on the query, so reading TearOff.COMPRAS twice asks
		''' for two COMPRAS aggregates.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
			Public ReadOnly Property BODEGA() As AggregateParameter
				Get
					' The fresh SqlParameter gives the aggregate the column's type and size, the
					' same template that the save commands use.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.BODEGA, Parameters.BODEGA)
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

			Public ReadOnly Property CCOSTOS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CCOSTOS, Parameters.CCOSTOS)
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

			Public ReadOnly Property SALDOINICIAL() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SALDOINICIAL, Parameters.SALDOINICIAL)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COSTOINICIAL() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COSTOINICIAL, Parameters.COSTOINICIAL)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VENTAS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VENTAS, Parameters.VENTAS)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COMPRAS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COMPRAS, Parameters.COMPRAS)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property ENTRADASESPECIALES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ENTRADASESPECIALES, Parameters.ENTRADASESPECIALES)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SALIDASESPECIALES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SALIDASESPECIALES, Parameters.SALIDASESPECIALES)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALORVENTAS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALORVENTAS, Parameters.VALORVENTAS)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALORCOMPRAS() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALORCOMPRAS, Parameters.VALORCOMPRAS)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COSTOPONDERADOFINAL() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COSTOPONDERADOFINAL, Parameters.COSTOPONDERADOFINAL)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PROVEEDORULTIMACOMPRA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PROVEEDORULTIMACOMPRA, Parameters.PROVEEDORULTIMACOMPRA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property FECHAULTIMACOMPRA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FECHAULTIMACOMPRA, Parameters.FECHAULTIMACOMPRA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property VALORULTIMACOMPRA() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALORULTIMACOMPRA, Parameters.VALORULTIMACOMPRA)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RESERVASCLIENTE() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RESERVASCLIENTE, Parameters.RESERVASCLIENTE)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COSTOINICIALAJUSTADO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COSTOINICIALAJUSTADO, Parameters.COSTOINICIALAJUSTADO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COSTOPONDERADOFINALAJUSTADO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COSTOPONDERADOFINALAJUSTADO, Parameters.COSTOPONDERADOFINALAJUSTADO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property COSTOINICIALAJUSTADOMES() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.COSTOINICIALAJUSTADOMES, Parameters.COSTOINICIALAJUSTADOMES)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property RESERVASINICIAL() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RESERVASINICIAL, Parameters.RESERVASINICIAL)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' Cached like WhereClause.BODEGA: the first read registers one aggregate, and later reads
		''' return that same object.
		''' </summary>
		Public ReadOnly Property BODEGA() As AggregateParameter 
			Get
				If _BODEGA_W Is Nothing Then
					_BODEGA_W = TearOff.BODEGA
				End If
				Return _BODEGA_W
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

		Public ReadOnly Property CCOSTOS() As AggregateParameter 
			Get
				If _CCOSTOS_W Is Nothing Then
					_CCOSTOS_W = TearOff.CCOSTOS
				End If
				Return _CCOSTOS_W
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

		Public ReadOnly Property SALDOINICIAL() As AggregateParameter 
			Get
				If _SALDOINICIAL_W Is Nothing Then
					_SALDOINICIAL_W = TearOff.SALDOINICIAL
				End If
				Return _SALDOINICIAL_W
			End Get
		End Property

		Public ReadOnly Property COSTOINICIAL() As AggregateParameter 
			Get
				If _COSTOINICIAL_W Is Nothing Then
					_COSTOINICIAL_W = TearOff.COSTOINICIAL
				End If
				Return _COSTOINICIAL_W
			End Get
		End Property

		Public ReadOnly Property VENTAS() As AggregateParameter 
			Get
				If _VENTAS_W Is Nothing Then
					_VENTAS_W = TearOff.VENTAS
				End If
				Return _VENTAS_W
			End Get
		End Property

		Public ReadOnly Property COMPRAS() As AggregateParameter 
			Get
				If _COMPRAS_W Is Nothing Then
					_COMPRAS_W = TearOff.COMPRAS
				End If
				Return _COMPRAS_W
			End Get
		End Property

		Public ReadOnly Property ENTRADASESPECIALES() As AggregateParameter 
			Get
				If _ENTRADASESPECIALES_W Is Nothing Then
					_ENTRADASESPECIALES_W = TearOff.ENTRADASESPECIALES
				End If
				Return _ENTRADASESPECIALES_W
			End Get
		End Property

		Public ReadOnly Property SALIDASESPECIALES() As AggregateParameter 
			Get
				If _SALIDASESPECIALES_W Is Nothing Then
					_SALIDASESPECIALES_W = TearOff.SALIDASESPECIALES
				End If
				Return _SALIDASESPECIALES_W
			End Get
		End Property

		Public ReadOnly Property VALORVENTAS() As AggregateParameter 
			Get
				If _VALORVENTAS_W Is Nothing Then
					_VALORVENTAS_W = TearOff.VALORVENTAS
				End If
				Return _VALORVENTAS_W
			End Get
		End Property

		Public ReadOnly Property VALORCOMPRAS() As AggregateParameter 
			Get
				If _VALORCOMPRAS_W Is Nothing Then
					_VALORCOMPRAS_W = TearOff.VALORCOMPRAS
				End If
				Return _VALORCOMPRAS_W
			End Get
		End Property

		Public ReadOnly Property COSTOPONDERADOFINAL() As AggregateParameter 
			Get
				If _COSTOPONDERADOFINAL_W Is Nothing Then
					_COSTOPONDERADOFINAL_W = TearOff.COSTOPONDERADOFINAL
				End If
				Return _COSTOPONDERADOFINAL_W
			End Get
		End Property

		Public ReadOnly Property PROVEEDORULTIMACOMPRA() As AggregateParameter 
			Get
				If _PROVEEDORULTIMACOMPRA_W Is Nothing Then
					_PROVEEDORULTIMACOMPRA_W = TearOff.PROVEEDORULTIMACOMPRA
				End If
				Return _PROVEEDORULTIMACOMPRA_W
			End Get
		End Property

		Public ReadOnly Property FECHAULTIMACOMPRA() As AggregateParameter 
			Get
				If _FECHAULTIMACOMPRA_W Is Nothing Then
					_FECHAULTIMACOMPRA_W = TearOff.FECHAULTIMACOMPRA
				End If
				Return _FECHAULTIMACOMPRA_W
			End Get
		End Property

		Public ReadOnly Property VALORULTIMACOMPRA() As AggregateParameter 
			Get
				If _VALORULTIMACOMPRA_W Is Nothing Then
					_VALORULTIMACOMPRA_W = TearOff.VALORULTIMACOMPRA
				End If
				Return _VALORULTIMACOMPRA_W
			End Get
		End Property

		Public ReadOnly Property RESERVASCLIENTE() As AggregateParameter 
			Get
				If _RESERVASCLIENTE_W Is Nothing Then
					_RESERVASCLIENTE_W = TearOff.RESERVASCLIENTE
				End If
				Return _RESERVASCLIENTE_W
			End Get
		End Property

		Public ReadOnly Property COSTOINICIALAJUSTADO() As AggregateParameter 
			Get
				If _COSTOINICIALAJUSTADO_W Is Nothing Then
					_COSTOINICIALAJUSTADO_W = TearOff.COSTOINICIALAJUSTADO
				End If
				Return _COSTOINICIALAJUSTADO_W
			End Get
		End Property

		Public ReadOnly Property COSTOPONDERADOFINALAJUSTADO() As AggregateParameter 
			Get
				If _COSTOPONDERADOFINALAJUSTADO_W Is Nothing Then
					_COSTOPONDERADOFINALAJUSTADO_W = TearOff.COSTOPONDERADOFINALAJUSTADO
				End If
				Return _COSTOPONDERADOFINALAJUSTADO_W
			End Get
		End Property

		Public ReadOnly Property COSTOINICIALAJUSTADOMES() As AggregateParameter 
			Get
				If _COSTOINICIALAJUSTADOMES_W Is Nothing Then
					_COSTOINICIALAJUSTADOMES_W = TearOff.COSTOINICIALAJUSTADOMES
				End If
				Return _COSTOINICIALAJUSTADOMES_W
			End Get
		End Property

		Public ReadOnly Property RESERVASINICIAL() As AggregateParameter 
			Get
				If _RESERVASINICIAL_W Is Nothing Then
					_RESERVASINICIAL_W = TearOff.RESERVASINICIAL
				End If
				Return _RESERVASINICIAL_W
			End Get
		End Property

		''' <summary>
		''' Cache fields for the aggregate side. They have the same names as the WhereClause fields
		''' but are separate, so clearing one clause leaves the other untouched.
		''' </summary>
		Private _BODEGA_W As AggregateParameter = Nothing
		Private _MES_W As AggregateParameter = Nothing
		Private _CCOSTOS_W As AggregateParameter = Nothing
		Private _REFERENCIA_W As AggregateParameter = Nothing
		Private _SALDOINICIAL_W As AggregateParameter = Nothing
		Private _COSTOINICIAL_W As AggregateParameter = Nothing
		Private _VENTAS_W As AggregateParameter = Nothing
		Private _COMPRAS_W As AggregateParameter = Nothing
		Private _ENTRADASESPECIALES_W As AggregateParameter = Nothing
		Private _SALIDASESPECIALES_W As AggregateParameter = Nothing
		Private _VALORVENTAS_W As AggregateParameter = Nothing
		Private _VALORCOMPRAS_W As AggregateParameter = Nothing
		Private _COSTOPONDERADOFINAL_W As AggregateParameter = Nothing
		Private _PROVEEDORULTIMACOMPRA_W As AggregateParameter = Nothing
		Private _FECHAULTIMACOMPRA_W As AggregateParameter = Nothing
		Private _VALORULTIMACOMPRA_W As AggregateParameter = Nothing
		Private _RESERVASCLIENTE_W As AggregateParameter = Nothing
		Private _COSTOINICIALAJUSTADO_W As AggregateParameter = Nothing
		Private _COSTOPONDERADOFINALAJUSTADO_W As AggregateParameter = Nothing
		Private _COSTOINICIALAJUSTADOMES_W As AggregateParameter = Nothing
		Private _RESERVASINICIAL_W As AggregateParameter = Nothing

		''' <summary>
		''' Mirrors WhereClauseReset: it clears the caches and then flushes the query's aggregate
		''' parameters, so the two stay in step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_BODEGA_W = Nothing
		_MES_W = Nothing
		_CCOSTOS_W = Nothing
		_REFERENCIA_W = Nothing
		_SALDOINICIAL_W = Nothing
		_COSTOINICIAL_W = Nothing
		_VENTAS_W = Nothing
		_COMPRAS_W = Nothing
		_ENTRADASESPECIALES_W = Nothing
		_SALIDASESPECIALES_W = Nothing
		_VALORVENTAS_W = Nothing
		_VALORCOMPRAS_W = Nothing
		_COSTOPONDERADOFINAL_W = Nothing
		_PROVEEDORULTIMACOMPRA_W = Nothing
		_FECHAULTIMACOMPRA_W = Nothing
		_VALORULTIMACOMPRA_W = Nothing
		_RESERVASCLIENTE_W = Nothing
		_COSTOINICIALAJUSTADO_W = Nothing
		_COSTOPONDERADOFINALAJUSTADO_W = Nothing
		_COSTOINICIALAJUSTADOMES_W = Nothing
		_RESERVASINICIAL_W = Nothing
			' Only the aggregate parameters are flushed here; where conditions on the same Query
			' are left in place.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class

	#End Region	

	''' <summary>
	''' Builds a command that has no connection and no values. The 21 parameters are bound to row
	''' columns by SourceColumn, so their values are taken from each row when the command runs
	''' against it.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSInsert]"
	
		CreateParameters(cmd)
			    
		Return cmd

	End Function
	
	''' <summary>
	''' Uses the same 21 parameters as the insert command. The key parameters take
	''' DataRowVersion.Current, so an update is sent with the key the row holds now, not the key it
	''' was loaded with.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSUpdate]"
	
		CreateParameters(cmd) 
		    
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Sends only the four key columns. No other column affects which row the delete procedure
	''' receives.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLMOVIMIENTOSDelete]"
	
		Dim p As SqlParameter
		' Parameters.BODEGA returns a new SqlParameter, so adding it here does not clash with the
		' @BODEGA already added to the insert and update commands.
		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.MES)
		p.SourceColumn = ColumnNames.MES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.REFERENCIA)
		p.SourceColumn = ColumnNames.REFERENCIA
		p.SourceVersion = DataRowVersion.Current

  
		Return cmd
	
	End Function
	
	''' <summary>
	''' Adds all 21 parameters in the column order used throughout this class. Insert and update
	''' share this method, so a column added here reaches both commands.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' SourceColumn names the DataTable column whose value fills @BODEGA. With Current as the
		' SourceVersion, edits made before saving are what get sent.
		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.BODEGA)
		p.SourceColumn = ColumnNames.BODEGA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.MES)
		p.SourceColumn = ColumnNames.MES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.CCOSTOS)
		p.SourceColumn = ColumnNames.CCOSTOS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.REFERENCIA)
		p.SourceColumn = ColumnNames.REFERENCIA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.SALDOINICIAL)
		p.SourceColumn = ColumnNames.SALDOINICIAL
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.COSTOINICIAL)
		p.SourceColumn = ColumnNames.COSTOINICIAL
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.VENTAS)
		p.SourceColumn = ColumnNames.VENTAS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.COMPRAS)
		p.SourceColumn = ColumnNames.COMPRAS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.ENTRADASESPECIALES)
		p.SourceColumn = ColumnNames.ENTRADASESPECIALES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.SALIDASESPECIALES)
		p.SourceColumn = ColumnNames.SALIDASESPECIALES
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.VALORVENTAS)
		p.SourceColumn = ColumnNames.VALORVENTAS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.VALORCOMPRAS)
		p.SourceColumn = ColumnNames.VALORCOMPRAS
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.COSTOPONDERADOFINAL)
		p.SourceColumn = ColumnNames.COSTOPONDERADOFINAL
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.PROVEEDORULTIMACOMPRA)
		p.SourceColumn = ColumnNames.PROVEEDORULTIMACOMPRA
		p.SourceVersion = DataRowVersion.Current

		' Bound like the rest; the date column's value goes out as SqlDbType.DateTime.
		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.FECHAULTIMACOMPRA)
		p.SourceColumn = ColumnNames.FECHAULTIMACOMPRA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.VALORULTIMACOMPRA)
		p.SourceColumn = ColumnNames.VALORULTIMACOMPRA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.RESERVASCLIENTE)
		p.SourceColumn = ColumnNames.RESERVASCLIENTE
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.COSTOINICIALAJUSTADO)
		p.SourceColumn = ColumnNames.COSTOINICIALAJUSTADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.COSTOPONDERADOFINALAJUSTADO)
		p.SourceColumn = ColumnNames.COSTOPONDERADOFINALAJUSTADO
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.COSTOINICIALAJUSTADOMES)
		p.SourceColumn = ColumnNames.COSTOINICIALAJUSTADOMES
		p.SourceVersion = DataRowVersion.Current

		' The last parameter. For a new column to be saved, it needs an entry in Parameters,
		' ColumnNames, PropertyNames, both lookup tables and here.
		p = cmd.Parameters.Add(_TBLMOVIMIENTOS.Parameters.RESERVASINICIAL)
		p.SourceColumn = ColumnNames.RESERVASINICIAL
		p.SourceVersion = DataRowVersion.Current


	End Sub	

  
End Class
