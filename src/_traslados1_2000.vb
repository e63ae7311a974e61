' Maps the traslados1_2000 table onto a dOOdads SqlClientEntity. Typed properties and their
' string-typed twins read and write the current row's columns through the base class. Loads,
' inserts, updates and deletes go through stored procedures whose names start with the
' SchemaStoredProcedure prefix. Nested classes hold the column names, property names and
' string-property names, plus the SqlParameter definitions that commands and filters share.
' Dynamic filters and aggregates are built by touching properties of Where or Aggregate. Each
' first touch creates a parameter and registers it with the entity's Query. FlushData drops both
' builders, so the next use starts with empty caches.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so it cannot be created directly. A derived class must inherit it to get a
''' usable entity, and that class can override the Overridable loaders and properties below.
''' </summary>
Public MustInherit Class _traslados1_2000
	Inherits SqlClientEntity

	''' <summary>
	''' Created lazily by the Where property and set back to Nothing by FlushData. Between those
	''' points every Where access returns this same instance, so the per-column caches inside it
	''' persist.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
	''' <summary>
	''' Works the same way as _whereClause, for the Aggregate builder. It is created on first access
	''' and cleared by FlushData.
	''' </summary>
	Private _aggregateClause As AggregateClause = Nothing

	''' <summary>
	''' Both QuerySource and MappingName are set to the same table name. Dynamic queries and column
	''' mapping in the base class therefore refer to one table.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "traslados1_2000"
		Me.MappingName = "traslados1_2000"
	End Sub

	Public Overrides Sub AddNew()
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' The two builder fields are cleared before the base flush runs. After this call, the next
	''' Where or Aggregate access builds a fresh clause object with no cached parameters. If these
	''' two lines were dropped, later filters would reuse parameter objects from before the flush.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = Nothing
		Me._aggregateClause = Nothing

		MyBase.FlushData()
	End Sub

	''' <summary>
	''' Runs the LoadAll procedure with no parameters; params stays Nothing on purpose. The Boolean
	''' result comes straight from the base LoadFromSql.
	''' </summary>
	Public Function LoadAll() As Boolean

		Dim params As ListDictionary = Nothing

		' The schema prefix goes inside the square brackets, ahead of the fixed procedure name.
		' The insert, update and delete commands below build their command text the same way.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_traslados1_2000LoadAll]", params, CommandType.StoredProcedure)

	End Function

	''' <summary>
	''' Loads rows whose key matches Numero by calling the LoadByPrimaryKey procedure. The key is
	''' the only value sent.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		Dim params As ListDictionary = New ListDictionary()
		' The key goes into the dictionary under a fresh @Numero SqlParameter, declared Char of
		' length 12. The dictionary value is the caller's string, which LoadFromSql then passes to
		' the procedure.
		params.Add(_traslados1_2000.Parameters.Numero, Numero)

		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_traslados1_2000LoadByPrimaryKey]", params, CommandType.StoredProcedure)

	End Function

#Region "Parameter Properties"

	''' <summary>
	''' Typed accessors for the current row. Each getter and setter forwards to the base Get/Set
	''' method for its type, keyed by the matching ColumnNames constant. A property therefore reads
	''' and writes exactly the column whose constant it names.
	''' </summary>
	Public Overridable Property Numero As String
		Get
			Return MyBase.GetString(ColumnNames.Numero)
		End Get
		Set
			MyBase.SetString(ColumnNames.Numero, Value)
		End Set
	End Property

	Public Overridable Property Mes As String
		Get
			Return MyBase.GetString(ColumnNames.Mes)
		End Get
		Set
			MyBase.SetString(ColumnNames.Mes, Value)
		End Set
	End Property

	''' <summary>
	''' Uses the base integer accessors. The values for Anulado, TRASLADO_PYG and ESPERA travel as
	''' Int parameters in the commands below.
	''' </summary>
	Public Overridable Property Anulado As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Anulado)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.Anulado, Value)
		End Set
	End Property

	''' <summary>
	''' Uses the base DateTime accessors. Fecha and FECHACREACION are both sent as DateTime
	''' parameters.
	''' </summary>
	Public Overridable Property Fecha As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property

	Public Overridable Property Bodegahacia As String
		Get
			Return MyBase.GetString(ColumnNames.Bodegahacia)
		End Get
		Set
			MyBase.SetString(ColumnNames.Bodegahacia, Value)
		End Set
	End Property

	Public Overridable Property Observaciones As String
		Get
			Return MyBase.GetString(ColumnNames.Observaciones)
		End Get
		Set
			MyBase.SetString(ColumnNames.Observaciones, Value)
		End Set
	End Property

	Public Overridable Property Bodega As String
		Get
			Return MyBase.GetString(ColumnNames.Bodega)
		End Get
		Set
			MyBase.SetString(ColumnNames.Bodega, Value)
		End Set
	End Property

	Public Overridable Property FECHACREACION As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
		End Get
		Set
			MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
		End Set
	End Property

	Public Overridable Property CLAVEUSUARIO As String
		Get
			Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
		End Get
		Set
			MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
		End Set
	End Property

	Public Overridable Property TRASLADO_PYG As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
		End Set
	End Property

	Public Overridable Property NIT As String
		Get
			Return MyBase.GetString(ColumnNames.NIT)
		End Get
		Set
			MyBase.SetString(ColumnNames.NIT, Value)
		End Set
	End Property

	Public Overridable Property ESPERA As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.ESPERA)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.ESPERA, Value)
		End Set
	End Property

	Public Overridable Property NUM_DOC_ESPERA As String
		Get
			Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
		End Get
		Set
			MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
		End Set
	End Property

	Public Overridable Property ZONA As String
		Get
			Return MyBase.GetString(ColumnNames.ZONA)
		End Get
		Set
			MyBase.SetString(ColumnNames.ZONA, Value)
		End Set
	End Property

	''' <summary>
	''' Uses the base Decimal accessors. This is the only Decimal column, and its parameter is
	''' declared with size 0.
	''' </summary>
	Public Overridable Property VALOR As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.VALOR)
		End Get
		Set
			MyBase.SetDecimal(ColumnNames.VALOR, Value)
		End Set
	End Property

	Public Overridable Property DOCUMENTO As String
		Get
			Return MyBase.GetString(ColumnNames.DOCUMENTO)
		End Get
		Set
			MyBase.SetString(ColumnNames.DOCUMENTO, Value)
		End Set
	End Property

#End Region

#Region "String Properties"

	''' <summary>
	''' The string twin of Numero. The getter checks IsColumnNull first, so a null column reads as
	''' String.Empty instead of reaching the typed getter.
	''' </summary>
	Public Overridable Property s_Numero As String
		Get
			If Me.IsColumnNull(ColumnNames.Numero) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Numero)
			End If
		End Get
		Set
			' In Visual Basic a Nothing string compares equal to String.Empty. Assigning either ""
			' or Nothing therefore marks the column null rather than storing an empty value.
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Numero)
			Else
				' The base SetStringAsString converts the text to the column's type. The result is
				' then assigned through the typed Numero property, so the write follows the same
				' path as a typed assignment.
				Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, value)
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
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Mes)
			Else
				Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, value)
			End If
		End Set
	End Property

	''' <summary>
	''' Same pattern for an integer column. An empty string maps to null, and any other text is
	''' turned into an integer by SetIntegerAsString before it reaches Anulado.
	''' </summary>
	Public Overridable Property s_Anulado As String
		Get
			If Me.IsColumnNull(ColumnNames.Anulado) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Anulado)
			Else
				Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Fecha As String
		Get
			If Me.IsColumnNull(ColumnNames.Fecha) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Fecha)
			Else
				' Any non-empty text is turned into a DateTime by SetDateTimeAsString before it
				' reaches the typed Fecha property. An empty string clears the column to null
				' instead.
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Bodegahacia As String
		Get
			If Me.IsColumnNull(ColumnNames.Bodegahacia) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Bodegahacia)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Bodegahacia)
			Else
				Me.Bodegahacia = MyBase.SetStringAsString(ColumnNames.Bodegahacia, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Observaciones As String
		Get
			If Me.IsColumnNull(ColumnNames.Observaciones) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Observaciones)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Observaciones)
			Else
				Me.Observaciones = MyBase.SetStringAsString(ColumnNames.Observaciones, value)
			End If
		End Set
	End Property

	Public Overridable Property s_Bodega As String
		Get
			If Me.IsColumnNull(ColumnNames.Bodega) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Bodega)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.Bodega)
			Else
				Me.Bodega = MyBase.SetStringAsString(ColumnNames.Bodega, value)
			End If
		End Set
	End Property

	''' <summary>
	''' FECHACREACION follows the same rules as s_Fecha. A null column reads as String.Empty, and an
	''' empty assignment writes null.
	''' </summary>
	Public Overridable Property s_FECHACREACION As String
		Get
			If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
			End If
		End Get
		Set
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
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
			Else
				Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, value)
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
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
			Else
				Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, value)
			End If
		End Set
	End Property

	Public Overridable Property s_NIT As String
		Get
			If Me.IsColumnNull(ColumnNames.NIT) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.NIT)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.NIT)
			Else
				Me.NIT = MyBase.SetStringAsString(ColumnNames.NIT, value)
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
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.ESPERA)
			Else
				Me.ESPERA = MyBase.SetIntegerAsString(ColumnNames.ESPERA, value)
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
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
			Else
				Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, value)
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
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.ZONA)
			Else
				Me.ZONA = MyBase.SetStringAsString(ColumnNames.ZONA, value)
			End If
		End Set
	End Property

	Public Overridable Property s_VALOR As String
		Get
			If Me.IsColumnNull(ColumnNames.VALOR) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.VALOR)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.VALOR)
			Else
				' Any non-empty text becomes a Decimal through SetDecimalAsString. Only an empty
				' string or Nothing sets VALOR to null.
				Me.VALOR = MyBase.SetDecimalAsString(ColumnNames.VALOR, value)
			End If
		End Set
	End Property

	''' <summary>
	''' This is the last string twin and follows the same pattern as s_Numero. Together with the
	''' others it lets a UI bind every column as text, with "" standing for null.
	''' </summary>
	Public Overridable Property s_DOCUMENTO As String
		Get
			If Me.IsColumnNull(ColumnNames.DOCUMENTO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.DOCUMENTO)
			End If
		End Get
		Set
			If String.Empty = value Then
				Me.SetColumnNull(ColumnNames.DOCUMENTO)
			Else
				Me.DOCUMENTO = MyBase.SetStringAsString(ColumnNames.DOCUMENTO, value)
			End If
		End Set
	End Property

#End Region

#Region "Where Clause"
	''' <summary>
	''' Built on first access and then reused. Touching Where.Numero twice returns the same
	''' WhereParameter, so that column's condition is registered with the query only once.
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
	''' Built on first access and reused, like Where. Each column's aggregate parameter is created
	''' once per AggregateClause instance.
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
	''' The insert command is built by the base class when it saves. Every column is bound through
	''' CreateParameters, so the procedure receives all sixteen values taken from the row being
	''' saved.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_traslados1_2000Insert]"

		' Insert and update share this one parameter list. A column added to the table has to be
		' added there once, and also to the Insert and Update procedures.
		CreateParameters(cmd)

		Return cmd

	End Function

	''' <summary>
	''' Built the same way as the insert command, with the same full parameter list. Only the
	''' procedure name differs.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_traslados1_2000Update]"

		CreateParameters(cmd)
		Return cmd

	End Function

	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_traslados1_2000Delete]"

		Dim p As SqlParameter
		' Parameters.Numero returns a new SqlParameter on every read. The command gets its own
		' instance and never shares one with another command's collection.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' SourceColumn and SourceVersion tell a data adapter to read each parameter's value from
		' the column's Current version in each row it processes.
		p.SourceVersion = DataRowVersion.Current

		Return cmd

	End Function

	''' <summary>
	''' Adds one parameter per column, in column order. Each parameter is bound to its source column
	''' and to the Current row version, so the adapter fills values per row. Values are not set
	''' here.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)

		Dim p As SqlParameter
		' The same three steps repeat for each column: create the parameter, name its source
		' column, and pick the Current version. Leaving out SourceColumn would stop the adapter
		' from filling that parameter from the row.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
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

		p = cmd.Parameters.Add(Parameters.Bodegahacia)
		p.SourceColumn = ColumnNames.Bodegahacia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Observaciones)
		p.SourceColumn = ColumnNames.Observaciones
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Bodega)
		p.SourceColumn = ColumnNames.Bodega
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

		p = cmd.Parameters.Add(Parameters.NIT)
		p.SourceColumn = ColumnNames.NIT
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ESPERA)
		p.SourceColumn = ColumnNames.ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NUM_DOC_ESPERA)
		p.SourceColumn = ColumnNames.NUM_DOC_ESPERA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.ZONA)
		p.SourceColumn = ColumnNames.ZONA
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.VALOR)
		p.SourceColumn = ColumnNames.VALOR
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.DOCUMENTO)
		p.SourceColumn = ColumnNames.DOCUMENTO
		p.SourceVersion = DataRowVersion.Current

	End Sub

#Region "Parameters"
	''' <summary>
	''' Factory properties for the stored procedure parameters. Every property returns a new
	''' SqlParameter each time, so commands, LoadByPrimaryKey and the where and aggregate builders
	''' never share an instance.
	''' </summary>
	Protected Class Parameters

		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				' @Numero is Char of length 12. LoadByPrimaryKey, the delete command and
				' Where.Numero all use this same definition.
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property

		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				' The number after the type is the declared length. Here @Mes is a six-character
				' Char, while @Bodega, @Bodegahacia and @ZONA are three characters each.
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property

		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				' For Int, DateTime and Decimal the size is given as 0. The length then comes from
				' the SqlDbType rather than from this argument.
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Bodegahacia As SqlParameter
			Get
				Return New SqlParameter("@Bodegahacia", SqlDbType.Char, 3)
			End Get
		End Property

		Public Shared ReadOnly Property Observaciones As SqlParameter
			Get
				' @Observaciones and @NUM_DOC_ESPERA are the only VarChar parameters, of length 80
				' and 12. Every other text parameter is declared as fixed-length Char.
				Return New SqlParameter("@Observaciones", SqlDbType.VarChar, 80)
			End Get
		End Property

		Public Shared ReadOnly Property Bodega As SqlParameter
			Get
				Return New SqlParameter("@Bodega", SqlDbType.Char, 3)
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

		Public Shared ReadOnly Property NIT As SqlParameter
			Get
				Return New SqlParameter("@NIT", SqlDbType.Char, 11)
			End Get
		End Property

		Public Shared ReadOnly Property ESPERA As SqlParameter
			Get
				Return New SqlParameter("@ESPERA", SqlDbType.Int, 0)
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

		Public Shared ReadOnly Property VALOR As SqlParameter
			Get
				' @VALOR is Decimal, and only its type and a size of 0 are given here.
				Return New SqlParameter("@VALOR", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property DOCUMENTO As SqlParameter
			Get
				Return New SqlParameter("@DOCUMENTO", SqlDbType.Char, 12)
			End Get
		End Property

	End Class
#End Region

#Region "Column Names"
	''' <summary>
	''' Holds the database column names. DataRow access, SourceColumn bindings and the where and
	''' aggregate parameters all look columns up by these constants.
	''' </summary>
	Public Class ColumnNames

		''' <summary>
		''' The first seven column names are lowercase, while their properties are capitalised. For
		''' example, column "numero" pairs with property "Numero", and that difference is why the
		''' two lookup tables below exist.
		''' </summary>
		Public Const Numero As String = "numero"
		Public Const Mes As String = "mes"
		Public Const Anulado As String = "anulado"
		Public Const Fecha As String = "fecha"
		Public Const Bodegahacia As String = "bodegahacia"
		Public Const Observaciones As String = "observaciones"
		Public Const Bodega As String = "bodega"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NIT As String = "NIT"
		Public Const ESPERA As String = "ESPERA"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const VALOR As String = "VALOR"
		Public Const DOCUMENTO As String = "DOCUMENTO"

		''' <summary>
		''' Turns a column name into its property name. For example, ToPropertyName("numero")
		''' returns "Numero".
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled on the first call and then kept in a Shared field, so every
			' later call in the process reuses it.
			If ht Is Nothing Then

				ht = New Hashtable

				ht(Numero) = PropertyNames.Numero
				ht(Mes) = PropertyNames.Mes
				ht(Anulado) = PropertyNames.Anulado
				ht(Fecha) = PropertyNames.Fecha
				ht(Bodegahacia) = PropertyNames.Bodegahacia
				ht(Observaciones) = PropertyNames.Observaciones
				ht(Bodega) = PropertyNames.Bodega
				ht(FECHACREACION) = PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = PropertyNames.TRASLADO_PYG
				ht(NIT) = PropertyNames.NIT
				ht(ESPERA) = PropertyNames.ESPERA
				ht(NUM_DOC_ESPERA) = PropertyNames.NUM_DOC_ESPERA
				ht(ZONA) = PropertyNames.ZONA
				ht(VALOR) = PropertyNames.VALOR
				ht(DOCUMENTO) = PropertyNames.DOCUMENTO

			End If

			' The Hashtable compares keys with case. ToPropertyName("Numero") finds no entry,
			' because the key is "numero", so the lookup gives Nothing and CStr passes Nothing
			' through.
			Return CStr(ht(columnName))

		End Function

		''' <summary>
		''' Keyed by column name. It is separate from the table in PropertyNames, which is keyed the
		''' other way round.
		''' </summary>
		Shared Private ht As Hashtable = Nothing
	End Class
#End Region

#Region "Property Names"
	''' <summary>
	''' Holds the names of the typed properties. These constants are the keys ToColumnName uses to
	''' map back to database columns.
	''' </summary>
	Public Class PropertyNames

		Public Const Numero As String = "Numero"
		Public Const Mes As String = "Mes"
		Public Const Anulado As String = "Anulado"
		Public Const Fecha As String = "Fecha"
		Public Const Bodegahacia As String = "Bodegahacia"
		Public Const Observaciones As String = "Observaciones"
		Public Const Bodega As String = "Bodega"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NIT As String = "NIT"
		Public Const ESPERA As String = "ESPERA"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"
		Public Const ZONA As String = "ZONA"
		Public Const VALOR As String = "VALOR"
		Public Const DOCUMENTO As String = "DOCUMENTO"

		''' <summary>
		''' The reverse of ToPropertyName. For example, ToColumnName("Bodega") returns "bodega", and
		''' ToColumnName("FECHACREACION") returns the same text, because both spellings match for
		''' that column.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then

				ht = New Hashtable

				ht(Numero) = ColumnNames.Numero
				ht(Mes) = ColumnNames.Mes
				ht(Anulado) = ColumnNames.Anulado
				ht(Fecha) = ColumnNames.Fecha
				ht(Bodegahacia) = ColumnNames.Bodegahacia
				ht(Observaciones) = ColumnNames.Observaciones
				ht(Bodega) = ColumnNames.Bodega
				ht(FECHACREACION) = ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = ColumnNames.TRASLADO_PYG
				ht(NIT) = ColumnNames.NIT
				ht(ESPERA) = ColumnNames.ESPERA
				ht(NUM_DOC_ESPERA) = ColumnNames.NUM_DOC_ESPERA
				ht(ZONA) = ColumnNames.ZONA
				ht(VALOR) = ColumnNames.VALOR
				ht(DOCUMENTO) = ColumnNames.DOCUMENTO

			End If

			' An unknown or wrongly-cased property name finds no entry and yields Nothing, just as
			' in ToPropertyName.
			Return CStr(ht(propertyName))

		End Function

		Shared Private ht As Hashtable = Nothing
	End Class
#End Region

#Region "String Property Names"
	''' <summary>
	''' Names of the string-typed twin properties. Each constant is "s_" put in front of the
	''' matching property name, such as "s_Numero".
	''' </summary>
	Public Class StringPropertyNames

		Public Const Numero As String = "s_Numero"
		Public Const Mes As String = "s_Mes"
		Public Const Anulado As String = "s_Anulado"
		Public Const Fecha As String = "s_Fecha"
		Public Const Bodegahacia As String = "s_Bodegahacia"
		Public Const Observaciones As String = "s_Observaciones"
		Public Const Bodega As String = "s_Bodega"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const NIT As String = "s_NIT"
		Public Const ESPERA As String = "s_ESPERA"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"
		Public Const ZONA As String = "s_ZONA"
		Public Const VALOR As String = "s_VALOR"
		Public Const DOCUMENTO As String = "s_DOCUMENTO"

	End Class
#End Region

#Region "Where Clause"
	''' <summary>
	''' Builds equality filters for dynamic queries against the entity. Each column property hands
	''' out one cached WhereParameter, and the TearOff object supplies fresh ones when a column is
	''' needed more than once.
	''' </summary>
	Public Class WhereClause

		''' <summary>
		''' One cache slot per column, starting at Nothing. A slot is filled on the first access to
		''' its property and cleared only by WhereClauseReset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Bodegahacia_W As WhereParameter = Nothing
		Private _Observaciones_W As WhereParameter = Nothing
		Private _Bodega_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _NIT_W As WhereParameter = Nothing
		Private _ESPERA_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing
		Private _ZONA_W As WhereParameter = Nothing
		Private _VALOR_W As WhereParameter = Nothing
		Private _DOCUMENTO_W As WhereParameter = Nothing

		''' <summary>
		''' The entity whose Query collects the parameters. The nested TearOffWhereParameter reaches
		''' this private field through its clause reference.
		''' </summary>
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		Private _tearOff As TearOffWhereParameter
		''' <summary>
		''' Created once per WhereClause. Every TearOff read creates and registers a new parameter,
		''' so the same column can be filtered twice, for example once for each end of a range.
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
		''' The first access takes a parameter from TearOff, which also registers it with the query.
		''' Later accesses return that cached object, so setting its value again changes the
		''' existing condition instead of adding a new one.
		''' </summary>
		Public ReadOnly Property Numero() As WhereParameter
			Get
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

		Public ReadOnly Property Bodegahacia() As WhereParameter
			Get
				If _Bodegahacia_W Is Nothing Then
					_Bodegahacia_W = TearOff.Bodegahacia
				End If
				Return _Bodegahacia_W
			End Get
		End Property

		Public ReadOnly Property Observaciones() As WhereParameter
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property

		Public ReadOnly Property Bodega() As WhereParameter
			Get
				If _Bodega_W Is Nothing Then
					_Bodega_W = TearOff.Bodega
				End If
				Return _Bodega_W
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

		Public ReadOnly Property NIT() As WhereParameter
			Get
				If _NIT_W Is Nothing Then
					_NIT_W = TearOff.NIT
				End If
				Return _NIT_W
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

		Public ReadOnly Property VALOR() As WhereParameter
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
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
		''' Both steps are needed together. Clearing only the slots would leave old conditions in
		''' the query, and flushing only the query would leave the slots pointing at parameters the
		''' query no longer holds. After the reset, the next property access creates and registers a
		''' new parameter.
		''' </summary>
		Public Sub WhereClauseReset()

			_Numero_W = Nothing
			_Mes_W = Nothing
			_Anulado_W = Nothing
			_Fecha_W = Nothing
			_Bodegahacia_W = Nothing
			_Observaciones_W = Nothing
			_Bodega_W = Nothing
			_FECHACREACION_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_TRASLADO_PYG_W = Nothing
			_NIT_W = Nothing
			_ESPERA_W = Nothing
			_NUM_DOC_ESPERA_W = Nothing
			_ZONA_W = Nothing
			_VALOR_W = Nothing
			_DOCUMENTO_W = Nothing
			Me._entity.Query.FlushWhereParameters()

		End Sub

#Region "TearOff's"
		''' <summary>
		''' Makes a new WhereParameter on each read. Each one pairs the column name with a fresh
		''' SqlParameter from Parameters and starts with the Equal operand.
		''' </summary>
		Public Class TearOffWhereParameter

			Private _clause As WhereClause

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Numero() As WhereParameter
				Get
					' Equal is only the starting operand. The operand and value are set later on
					' the returned object, which is the same instance the query holds.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' A nested class can reach the outer class's private _entity. Through it, the
					' parameter is added to the entity's Query before it is returned.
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

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Bodegahacia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Bodegahacia, Parameters.Bodegahacia, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Observaciones() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Observaciones, Parameters.Observaciones, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Bodega() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Bodega, Parameters.Bodega, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property NIT() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.NIT, Parameters.NIT, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property VALOR() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.VALOR, Parameters.VALOR, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Last of the tear-off filters, built like the others. Every read adds one more
			''' condition on DOCUMENTO to the query.
			''' </summary>
			Public ReadOnly Property DOCUMENTO() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

		End Class
#End Region

	End Class
#End Region

#Region "Aggregate Clause"
	''' <summary>
	''' Builds aggregate requests on columns. It follows the same lazy, per-column caching as
	''' WhereClause, but hands out AggregateParameter objects.
	''' </summary>
	Public Class AggregateClause

		Private _Numero_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Bodegahacia_W As AggregateParameter = Nothing
		Private _Observaciones_W As AggregateParameter = Nothing
		Private _Bodega_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _NIT_W As AggregateParameter = Nothing
		Private _ESPERA_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing
		Private _ZONA_W As AggregateParameter = Nothing
		Private _VALOR_W As AggregateParameter = Nothing
		Private _DOCUMENTO_W As AggregateParameter = Nothing

		Private _entity As BusinessEntity

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

		Private _tearOff As TearOffAggregateParameter

		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		''' <summary>
		''' The first access creates and registers an AggregateParameter through TearOff, and later
		''' accesses return the same one. Repeated use of Aggregate.Numero therefore adds only one
		''' aggregate to the query.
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

		Public ReadOnly Property Bodegahacia() As AggregateParameter
			Get
				If _Bodegahacia_W Is Nothing Then
					_Bodegahacia_W = TearOff.Bodegahacia
				End If
				Return _Bodegahacia_W
			End Get
		End Property

		Public ReadOnly Property Observaciones() As AggregateParameter
			Get
				If _Observaciones_W Is Nothing Then
					_Observaciones_W = TearOff.Observaciones
				End If
				Return _Observaciones_W
			End Get
		End Property

		Public ReadOnly Property Bodega() As AggregateParameter
			Get
				If _Bodega_W Is Nothing Then
					_Bodega_W = TearOff.Bodega
				End If
				Return _Bodega_W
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

		Public ReadOnly Property NIT() As AggregateParameter
			Get
				If _NIT_W Is Nothing Then
					_NIT_W = TearOff.NIT
				End If
				Return _NIT_W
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

		Public ReadOnly Property VALOR() As AggregateParameter
			Get
				If _VALOR_W Is Nothing Then
					_VALOR_W = TearOff.VALOR
				End If
				Return _VALOR_W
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
		''' Clears every cached slot and flushes the query's aggregate parameters together. The next
		''' column access creates and registers new ones.
		''' </summary>
		Public Sub AggregateClauseReset()

			_Numero_W = Nothing
			_Mes_W = Nothing
			_Anulado_W = Nothing
			_Fecha_W = Nothing
			_Bodegahacia_W = Nothing
			_Observaciones_W = Nothing
			_Bodega_W = Nothing
			_FECHACREACION_W = Nothing
			_CLAVEUSUARIO_W = Nothing
			_TRASLADO_PYG_W = Nothing
			_NIT_W = Nothing
			_ESPERA_W = Nothing
			_NUM_DOC_ESPERA_W = Nothing
			_ZONA_W = Nothing
			_VALOR_W = Nothing
			_DOCUMENTO_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Makes a new AggregateParameter on each read and adds it to the owning entity's Query
		''' through the clause. This lets one column carry more than one aggregate.
		''' </summary>
		Public Class TearOffAggregateParameter

			Private _clause As AggregateClause

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub

			Public ReadOnly Property Numero() As AggregateParameter
				Get
					' Only the column name and a fresh SqlParameter are passed in. Unlike the
					' where tear-offs, no operand is set here.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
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

			Public ReadOnly Property Bodegahacia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Bodegahacia, Parameters.Bodegahacia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Observaciones() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Observaciones, Parameters.Observaciones)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Bodega() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Bodega, Parameters.Bodega)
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

			Public ReadOnly Property NIT() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NIT, Parameters.NIT)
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

			Public ReadOnly Property VALOR() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.VALOR, Parameters.VALOR)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Last of the aggregate tear-offs. Each read appends another aggregate on DOCUMENTO to
			''' the query.
			''' </summary>
			Public ReadOnly Property DOCUMENTO() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.DOCUMENTO, Parameters.DOCUMENTO)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

		End Class
#End Region

	End Class
#End Region

End Class
