' Maps one row set of the nc_cxp1_2000 table onto a dOOdads SqlClientEntity, giving typed and
' string-typed accessors for twelve columns, stored-procedure commands for insert, update and
' delete, and loaders for all rows or one row by Numero. Every accessor reaches the row through
' the column-name constants in ColumnNames, so those strings must match the database column names
' exactly. The nested Where and Aggregate clause objects are created lazily per entity and add
' their parameters to the entity's Query, and FlushData drops both so the next query starts
' without cached parameters. The class is MustInherit, so code works with a derived class that can
' add its own members.
#Region "Namespaces"
Option Strict On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Columns of its twin nd_cxp1_2000 (nc_/nd_ pairs have the same columns, as nc_cxc1_2000 and nd_cxc1_2000 show).
''' </summary>
Public MustInherit Class _nc_cxp1_2000
    Inherits SqlClientEntity

	''' <summary>
	''' Sets both QuerySource and MappingName to the same table name, so the base class's dynamic
	''' queries and its row mapping both refer to nc_cxp1_2000; a derived class's constructor runs
	''' after this one.
	''' </summary>
	Public Sub New()
		Me.QuerySource = "nc_cxp1_2000"
		Me.MappingName = "nc_cxp1_2000"
	End Sub

#Region "Parameters"
	''' <summary>
	''' Factory of SqlParameter objects, one per column; each property builds a new instance on
	''' every read, so two commands never share one parameter object, which ADO.NET rejects because
	''' a SqlParameter may belong to only one SqlParameterCollection at a time.
	''' </summary>
	Protected class Parameters 

		''' <summary>
		''' Numero is the key used by LoadByPrimaryKey and the delete command, declared as a
		''' fixed-length Char of 12.
		''' </summary>
		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.Char, 12)
			End Get
		End Property

		''' <summary>
		''' Mes is a fixed-length Char of 6.
		''' </summary>
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 6)
			End Get
		End Property

		''' <summary>
		''' For Int, DateTime and Decimal parameters the size argument 0 has no effect, because
		''' those SQL types have fixed storage sizes.
		''' </summary>
		Public Shared ReadOnly Property Anulado As SqlParameter
			Get
				Return New SqlParameter("@Anulado", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Espera As SqlParameter
			Get
				Return New SqlParameter("@Espera", SqlDbType.Int, 0)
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

		''' <summary>
		''' Only the type is given for Valor; no precision or scale is set on this parameter.
		''' </summary>
		Public Shared ReadOnly Property Valor As SqlParameter
			Get
				Return New SqlParameter("@Valor", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Cuentacontable As SqlParameter
			Get
				Return New SqlParameter("@Cuentacontable", SqlDbType.VarChar, 20)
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

		''' <summary>
		''' NUM_DOC_ESPERA is sent as VarChar(12), unlike Numero, which is sent as Char(12).
		''' </summary>
		Public Shared ReadOnly Property NUM_DOC_ESPERA As SqlParameter
			Get
				Return New SqlParameter("@NUM_DOC_ESPERA", SqlDbType.VarChar, 12)
			End Get
		End Property

	End Class

#End Region	

#Region "ColumnNames"
	''' <summary>
	''' Database column names as they are spelled in the table, used as keys for every Get and Set
	''' call, for SourceColumn bindings and for where and aggregate parameters; the casing is mixed,
	''' lower case for the first eight and upper case for the last four.
	''' </summary>
	Public class ColumnNames
		
		Public Const Numero As String = "numero"
		Public Const Mes As String = "mes"
		Public Const Anulado As String = "anulado"
		Public Const Espera As String = "espera"
		Public Const Fecha As String = "fecha"
		Public Const Nit As String = "nit"
		Public Const Valor As String = "valor"
		Public Const Cuentacontable As String = "cuentacontable"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"

		''' <summary>
		''' Translates a database column name into the matching property name using a shared
		''' Hashtable that is filled on the first call and reused afterwards. The lookup is
		''' case-sensitive: "numero" gives "Numero", while "NUMERO" or any name not in the table
		''' gives Nothing, because the Hashtable indexer returns Nothing for a missing key and CType
		''' of Nothing to String stays Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The map is built only once; each key comes from a ColumnNames constant and each
			' value from the PropertyNames constant with the same name.
			If ht Is Nothing then
				
				ht = new Hashtable
				
				ht(Numero) = _nc_cxp1_2000.PropertyNames.Numero
				ht(Mes) = _nc_cxp1_2000.PropertyNames.Mes
				ht(Anulado) = _nc_cxp1_2000.PropertyNames.Anulado
				ht(Espera) = _nc_cxp1_2000.PropertyNames.Espera
				ht(Fecha) = _nc_cxp1_2000.PropertyNames.Fecha
				ht(Nit) = _nc_cxp1_2000.PropertyNames.Nit
				ht(Valor) = _nc_cxp1_2000.PropertyNames.Valor
				ht(Cuentacontable) = _nc_cxp1_2000.PropertyNames.Cuentacontable
				ht(FECHACREACION) = _nc_cxp1_2000.PropertyNames.FECHACREACION
				ht(CLAVEUSUARIO) = _nc_cxp1_2000.PropertyNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _nc_cxp1_2000.PropertyNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _nc_cxp1_2000.PropertyNames.NUM_DOC_ESPERA
			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
	
		''' <summary>
		''' Shared by every instance and every thread, and Nothing until the first ToPropertyName
		''' call fills it.
		''' </summary>
		Private Shared ht As Hashtable = Nothing		
	End Class	
#End Region	

#Region "PropertyNames"
	''' <summary>
	''' Names of the typed properties, useful where a property must be referred to by text, for
	''' example in data binding.
	''' </summary>
	Public class PropertyNames
		
		Public Const Numero As String = "Numero"
		Public Const Mes As String = "Mes"
		Public Const Anulado As String = "Anulado"
		Public Const Espera As String = "Espera"
		Public Const Fecha As String = "Fecha"
		Public Const Nit As String = "Nit"
		Public Const Valor As String = "Valor"
		Public Const Cuentacontable As String = "Cuentacontable"
		Public Const FECHACREACION As String = "FECHACREACION"
		Public Const CLAVEUSUARIO As String = "CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "NUM_DOC_ESPERA"

		''' <summary>
		''' Reverse of ColumnNames.ToPropertyName, with its own lazily filled shared Hashtable. For
		''' example, "Numero" gives "numero" and "FECHACREACION" gives "FECHACREACION"; a name that
		''' differs only in case, such as "numero", gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing then
				
				ht = new Hashtable
				
				ht(Numero) = _nc_cxp1_2000.ColumnNames.Numero
				ht(Mes) = _nc_cxp1_2000.ColumnNames.Mes
				ht(Anulado) = _nc_cxp1_2000.ColumnNames.Anulado
				ht(Espera) = _nc_cxp1_2000.ColumnNames.Espera
				ht(Fecha) = _nc_cxp1_2000.ColumnNames.Fecha
				ht(Nit) = _nc_cxp1_2000.ColumnNames.Nit
				ht(Valor) = _nc_cxp1_2000.ColumnNames.Valor
				ht(Cuentacontable) = _nc_cxp1_2000.ColumnNames.Cuentacontable
				ht(FECHACREACION) = _nc_cxp1_2000.ColumnNames.FECHACREACION
				ht(CLAVEUSUARIO) = _nc_cxp1_2000.ColumnNames.CLAVEUSUARIO
				ht(TRASLADO_PYG) = _nc_cxp1_2000.ColumnNames.TRASLADO_PYG
				ht(NUM_DOC_ESPERA) = _nc_cxp1_2000.ColumnNames.NUM_DOC_ESPERA
			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
	
		Private Shared ht As Hashtable = Nothing		
	End Class	
#End Region	
	
#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string properties, each the typed property name prefixed with "s_".
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Numero As String = "s_Numero"
		Public Const Mes As String = "s_Mes"
		Public Const Anulado As String = "s_Anulado"
		Public Const Espera As String = "s_Espera"
		Public Const Fecha As String = "s_Fecha"
		Public Const Nit As String = "s_Nit"
		Public Const Valor As String = "s_Valor"
		Public Const Cuentacontable As String = "s_Cuentacontable"
		Public Const FECHACREACION As String = "s_FECHACREACION"
		Public Const CLAVEUSUARIO As String = "s_CLAVEUSUARIO"
		Public Const TRASLADO_PYG As String = "s_TRASLADO_PYG"
		Public Const NUM_DOC_ESPERA As String = "s_NUM_DOC_ESPERA"

	End Class	
#End Region	
	
#Region "Properties" 
#Region "Numero"
	''' <summary>
	''' Reads and writes the column's value through the base class's string accessors, keyed by the
	''' column name rather than by the property name.
	''' </summary>
	Public Overridable Property Numero As string
		Get
			Return MyBase.GetString(ColumnNames.Numero)
		End Get
		Set
			MyBase.SetString(ColumnNames.Numero, Value)
		End Set
	End Property

#End Region	

#Region "Mes"
	Public Overridable Property Mes As string
		Get
			Return MyBase.GetString(ColumnNames.Mes)
		End Get
		Set
			MyBase.SetString(ColumnNames.Mes, Value)
		End Set
	End Property

#End Region	

#Region "Anulado"
	''' <summary>
	''' Anulado, Espera and TRASLADO_PYG are exposed as Int32 through the base class's integer
	''' accessors, which read and write the current row.
	''' </summary>
	Public Overridable Property Anulado As int32
		Get
			Return MyBase.GetInteger(ColumnNames.Anulado)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.Anulado, Value)
		End Set
	End Property

#End Region	

#Region "Espera"
	Public Overridable Property Espera As int32
		Get
			Return MyBase.GetInteger(ColumnNames.Espera)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.Espera, Value)
		End Set
	End Property

#End Region	

#Region "Fecha"
	''' <summary>
	''' Fecha and FECHACREACION use the base class's DateTime accessors; to hold or test SQL NULL,
	''' use s_Fecha or s_FECHACREACION instead.
	''' </summary>
	Public Overridable Property Fecha As datetime
		Get
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property

#End Region	

#Region "Nit"
	Public Overridable Property Nit As string
		Get
			Return MyBase.GetString(ColumnNames.Nit)
		End Get
		Set
			MyBase.SetString(ColumnNames.Nit, Value)
		End Set
	End Property

#End Region	

#Region "Valor"
	''' <summary>
	''' Valor is exposed as a Decimal through GetDecimal and SetDecimal of the base class.
	''' </summary>
	Public Overridable Property Valor As decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Valor)
		End Get
		Set
			MyBase.SetDecimal(ColumnNames.Valor, Value)
		End Set
	End Property

#End Region	

#Region "Cuentacontable"
	Public Overridable Property Cuentacontable As string
		Get
			Return MyBase.GetString(ColumnNames.Cuentacontable)
		End Get
		Set
			MyBase.SetString(ColumnNames.Cuentacontable, Value)
		End Set
	End Property

#End Region	

#Region "FECHACREACION"
	Public Overridable Property FECHACREACION As datetime
		Get
			Return MyBase.GetDateTime(ColumnNames.FECHACREACION)
		End Get
		Set
			MyBase.SetDateTime(ColumnNames.FECHACREACION, Value)
		End Set
	End Property

#End Region	

#Region "CLAVEUSUARIO"
	Public Overridable Property CLAVEUSUARIO As string
		Get
			Return MyBase.GetString(ColumnNames.CLAVEUSUARIO)
		End Get
		Set
			MyBase.SetString(ColumnNames.CLAVEUSUARIO, Value)
		End Set
	End Property

#End Region	

#Region "TRASLADO_PYG"
	Public Overridable Property TRASLADO_PYG As int32
		Get
			Return MyBase.GetInteger(ColumnNames.TRASLADO_PYG)
		End Get
		Set
			MyBase.SetInteger(ColumnNames.TRASLADO_PYG, Value)
		End Set
	End Property

#End Region	

#Region "NUM_DOC_ESPERA"
	Public Overridable Property NUM_DOC_ESPERA As string
		Get
			Return MyBase.GetString(ColumnNames.NUM_DOC_ESPERA)
		End Get
		Set
			MyBase.SetString(ColumnNames.NUM_DOC_ESPERA, Value)
		End Set
	End Property

#End Region	


#End Region  

#Region "String Properties" 

#Region "s_Numero"
	''' <summary>
	''' String view of Numero in which SQL NULL and the empty string stand for each other, for
	''' callers such as text boxes that work only with strings.
	''' </summary>
	Public Overridable Property  s_Numero As String
		Get
			' The null test comes first, so a null column is reported as an empty string instead
			' of being passed to the string conversion.
			If Me.IsColumnNull(ColumnNames.Numero) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Numero)
			End If
		End Get
		Set
				' In Visual Basic, comparing a string with String.Empty also treats Nothing as
				' equal, so assigning either Nothing or "" stores SQL NULL in the column.
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Numero)
				Else	
					' The text goes through the base class's conversion, and its result is then
					' assigned through the typed property, so any override of Numero in a derived
					' class also runs on this path.
					Me.Numero = MyBase.SetStringAsString(ColumnNames.Numero, value)
				End If
		End Set
	End Property
#End Region	

#Region "s_Mes"
	Public Overridable Property  s_Mes As String
		Get
			If Me.IsColumnNull(ColumnNames.Mes) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Mes)
			End If
		End Get
		Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else	
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, value)
				End If
		End Set
	End Property
#End Region	

#Region "s_Anulado"
	''' <summary>
	''' Worked example: assigning "1" converts the text with SetIntegerAsString and sets Anulado to
	''' 1, and reading s_Anulado back gives the text from GetIntegerAsString; assigning "" sets the
	''' column to NULL, and s_Anulado then reads as "".
	''' </summary>
	Public Overridable Property  s_Anulado As String
		Get
			If Me.IsColumnNull(ColumnNames.Anulado) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Anulado)
			End If
		End Get
		Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Anulado)
				Else	
					Me.Anulado = MyBase.SetIntegerAsString(ColumnNames.Anulado, value)
				End If
		End Set
	End Property
#End Region	

#Region "s_Espera"
	Public Overridable Property  s_Espera As String
		Get
			If Me.IsColumnNull(ColumnNames.Espera) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Espera)
			End If
		End Get
		Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Espera)
				Else	
					Me.Espera = MyBase.SetIntegerAsString(ColumnNames.Espera, value)
				End If
		End Set
	End Property
#End Region	

#Region "s_Fecha"
	''' <summary>
	''' The text is converted to a DateTime by the base class's SetDateTimeAsString, so the date
	''' formats accepted and produced here are those of that conversion.
	''' </summary>
	Public Overridable Property  s_Fecha As String
		Get
			If Me.IsColumnNull(ColumnNames.Fecha) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
		End Get
		Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Fecha)
				Else	
					Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, value)
				End If
		End Set
	End Property
#End Region	

#Region "s_Nit"
	Public Overridable Property  s_Nit As String
		Get
			If Me.IsColumnNull(ColumnNames.Nit) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Nit)
			End If
		End Get
		Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Nit)
				Else	
					Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, value)
				End If
		End Set
	End Property
#End Region	

#Region "s_Valor"
	''' <summary>
	''' Valor is converted with the decimal string helpers of the base class, following the same
	''' null and empty rule as the other s_ properties.
	''' </summary>
	Public Overridable Property  s_Valor As String
		Get
			If Me.IsColumnNull(ColumnNames.Valor) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.Valor)
			End If
		End Get
		Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Valor)
				Else	
					Me.Valor = MyBase.SetDecimalAsString(ColumnNames.Valor, value)
				End If
		End Set
	End Property
#End Region	

#Region "s_Cuentacontable"
	Public Overridable Property  s_Cuentacontable As String
		Get
			If Me.IsColumnNull(ColumnNames.Cuentacontable) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Cuentacontable)
			End If
		End Get
		Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.Cuentacontable)
				Else	
					Me.Cuentacontable = MyBase.SetStringAsString(ColumnNames.Cuentacontable, value)
				End If
		End Set
	End Property
#End Region	

#Region "s_FECHACREACION"
	Public Overridable Property  s_FECHACREACION As String
		Get
			If Me.IsColumnNull(ColumnNames.FECHACREACION) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.FECHACREACION)
			End If
		End Get
		Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.FECHACREACION)
				Else	
					Me.FECHACREACION = MyBase.SetDateTimeAsString(ColumnNames.FECHACREACION, value)
				End If
		End Set
	End Property
#End Region	

#Region "s_CLAVEUSUARIO"
	Public Overridable Property  s_CLAVEUSUARIO As String
		Get
			If Me.IsColumnNull(ColumnNames.CLAVEUSUARIO) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.CLAVEUSUARIO)
			End If
		End Get
		Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.CLAVEUSUARIO)
				Else	
					Me.CLAVEUSUARIO = MyBase.SetStringAsString(ColumnNames.CLAVEUSUARIO, value)
				End If
		End Set
	End Property
#End Region	

#Region "s_TRASLADO_PYG"
	Public Overridable Property  s_TRASLADO_PYG As String
		Get
			If Me.IsColumnNull(ColumnNames.TRASLADO_PYG) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.TRASLADO_PYG)
			End If
		End Get
		Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.TRASLADO_PYG)
				Else	
					Me.TRASLADO_PYG = MyBase.SetIntegerAsString(ColumnNames.TRASLADO_PYG, value)
				End If
		End Set
	End Property
#End Region	

#Region "s_NUM_DOC_ESPERA"
	Public Overridable Property  s_NUM_DOC_ESPERA As String
		Get
			If Me.IsColumnNull(ColumnNames.NUM_DOC_ESPERA) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.NUM_DOC_ESPERA)
			End If
		End Get
		Set
				If value = String.Empty Then
					Me.SetColumnNull(ColumnNames.NUM_DOC_ESPERA)
				Else	
					Me.NUM_DOC_ESPERA = MyBase.SetStringAsString(ColumnNames.NUM_DOC_ESPERA, value)
				End If
		End Set
	End Property
#End Region	


#End Region  
	
#Region "Where Clause"
    ''' <summary>
    ''' Creates the WhereClause on first use and then returns the same instance until FlushData
    ''' clears it, so parameters cached inside the clause stay tied to this entity's Query.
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
    ''' Nothing until Where is first read, and set back to Nothing by FlushData.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing	
#End Region	

#Region "Aggregate Clause"
	''' <summary>
	''' Lazily created AggregateClause with the same lifetime rules as Where: one instance per
	''' entity until FlushData releases it.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = new AggregateClause(Me)
			End If
			
			Return _aggregateClause
		End Get
	End Property
	
	''' <summary>
	''' Nothing until Aggregate is first read, and set back to Nothing by FlushData.
	''' </summary>
	Private _aggregateClause as AggregateClause = Nothing	
#End Region	

	''' <summary>
	''' Returns the command that the base class uses for inserted rows; it calls a stored procedure
	''' whose name starts with SchemaStoredProcedure, and binds all twelve columns.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
	    cmd.CommandType = CommandType.StoredProcedure
	    ' The schema prefix and the procedure name sit together inside a single pair of brackets.
	    cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nc_cxp1_2000Insert]"
    	
		' Insert and update share CreateParameters, so both stored procedures must accept all
		' twelve parameters with exactly these names.
		CreateParameters(cmd)

		Return cmd
    	
	End Function

	''' <summary>
	''' Builds the command for modified rows in the same way as the insert command, differing only
	''' in the procedure name.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
	    cmd.CommandType = CommandType.StoredProcedure
	    cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nc_cxp1_2000Update]"
    	
		CreateParameters(cmd)

		Return cmd
    	
	End Function
	
	''' <summary>
	''' Builds the delete command; it passes only Numero, which is the key this class deletes by.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
	    cmd.CommandType = CommandType.StoredProcedure
	    cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_nc_cxp1_2000Delete]"
    	
		Dim p As SqlParameter

		' Binding SourceColumn lets ADO.NET copy the row's Numero value into this parameter for
		' each row being deleted.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current


		Return cmd
    	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column to cmd, in the same order as the ColumnNames constants,
	''' binding each one to its column by SourceColumn so values are taken from each row as it is
	''' saved.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' Each Parameters property returns a fresh SqlParameter, so adding it here does not take
		' it from any other command.
		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		' DataRowVersion.Current makes ADO.NET send the row's current value rather than the value
		' it had when loaded.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anulado)
		p.SourceColumn = ColumnNames.Anulado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Espera)
		p.SourceColumn = ColumnNames.Espera
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nit)
		p.SourceColumn = ColumnNames.Nit
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Valor)
		p.SourceColumn = ColumnNames.Valor
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cuentacontable)
		p.SourceColumn = ColumnNames.Cuentacontable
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


	End Sub
	
    ''' <summary>
    ''' Overrides only to call the base method, so the behaviour of adding a new row is entirely the
    ''' base class's.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub
	
	''' <summary>
	''' Drops the cached Where and Aggregate clauses along with the base class's data; the next read
	''' of Where or Aggregate builds new clause objects with no cached parameters.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		' The base flush runs last, after the clause fields have been cleared.
		MyBase.FlushData()
	End Sub
	
		
	''' <summary>
	''' Loads every row through the LoadAll stored procedure and returns the Boolean that
	''' LoadFromSql gives back.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' No parameters are needed, so Nothing is passed as the parameter list.
		Dim params As ListDictionary = Nothing
		
    
	    Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nc_cxp1_2000LoadAll]", params, CommandType.StoredProcedure)
		
	End Function

	''' <summary>
	''' Loads the row whose Numero matches, through the LoadByPrimaryKey stored procedure, and
	''' returns LoadFromSql's result.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Numero As String) As Boolean

		Dim params As ListDictionary = New ListDictionary()
		' The ListDictionary pairs a fresh Numero SqlParameter, as the key, with the value to
		' bind; Numero here is the method argument, not the entity's property.
		params.Add(_nc_cxp1_2000.Parameters.Numero, Numero)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_nc_cxp1_2000LoadByPrimaryKey]", params, CommandType.StoredProcedure)

	End Function

	#Region "Where Clause"
    ''' <summary>
    ''' Builds typed where conditions for the entity's dynamic query. Each column property creates
    ''' its WhereParameter on the first read and afterwards returns the cached one, so reading, for
    ''' example, Where.Mes twice adds only one condition for Mes.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
		''' <summary>
		''' Created on first use; the column properties below use it to create and register new
		''' parameters.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				If _tearOff Is Nothing then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		#Region "TearOff's"
		''' <summary>
		''' Creates and registers a new WhereParameter on every property read, unlike the cached
		''' properties of WhereClause. This allows more than one condition on the same column, for
		''' example two conditions on Fecha for a range.
		''' </summary>
		Public class TearOffWhereParameter

    
			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Numero() As WhereParameter
				Get
					' New conditions start with the Equal operand; the caller can change the
					' operand and the value on the returned WhereParameter before the query runs.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero, WhereParameter.Operand.Equal)
					' Registration happens here, at creation, so a parameter that is read but
					' never given a value still stays in the query's list of conditions.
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

			Public ReadOnly Property Espera() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Espera, Parameters.Espera, WhereParameter.Operand.Equal)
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

			Public ReadOnly Property Nit() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Nit, Parameters.Nit, WhereParameter.Operand.Equal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Valor() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Valor, Parameters.Valor, WhereParameter.Operand.Equal)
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


			''' <summary>
			''' Reached from every property so each new parameter goes into the Query of the entity
			''' that owns the clause.
			''' </summary>
			Private _clause as WhereClause
		End Class
		#End Region	

		''' <summary>
		''' The first read creates the parameter through TearOff, which also registers it; later
		''' reads return the same object and add nothing further.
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

		Public ReadOnly Property Espera() As WhereParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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

		Public ReadOnly Property Valor() As WhereParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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

		''' <summary>
		''' One cache field per column, each Nothing until its property is first read and reset by
		''' WhereClauseReset.
		''' </summary>
		Private _Numero_W As WhereParameter = Nothing
		Private _Mes_W As WhereParameter = Nothing
		Private _Anulado_W As WhereParameter = Nothing
		Private _Espera_W As WhereParameter = Nothing
		Private _Fecha_W As WhereParameter = Nothing
		Private _Nit_W As WhereParameter = Nothing
		Private _Valor_W As WhereParameter = Nothing
		Private _Cuentacontable_W As WhereParameter = Nothing
		Private _FECHACREACION_W As WhereParameter = Nothing
		Private _CLAVEUSUARIO_W As WhereParameter = Nothing
		Private _TRASLADO_PYG_W As WhereParameter = Nothing
		Private _NUM_DOC_ESPERA_W As WhereParameter = Nothing

		''' <summary>
		''' Clears the cached parameters and then removes all where parameters from the entity's
		''' Query; clearing only the cache would leave the old conditions in the query, and clearing
		''' only the query would let later reads return parameters that are no longer registered.
		''' </summary>
		Public Sub WhereClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Valor_W = Nothing
		_Cuentacontable_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
				' This flushes every where parameter on the Query, including those added through
				' TearOff.
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The nested TearOffWhereParameter reads this private field directly, which Visual Basic
		''' allows for a type nested inside its containing class.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffWhereParameter
    End Class	
#End Region	

#Region "Aggregate Clause"
	''' <summary>
	''' Counterpart of WhereClause for aggregate columns: each column property creates an
	''' AggregateParameter once, registers it on the entity's Query and caches it.
	''' </summary>
	Public Class AggregateClause
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		''' <summary>
		''' Created on first use; the column properties below go through it to create and register
		''' parameters.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				if _tearOff Is Nothing then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

			#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Returns a new, registered AggregateParameter on every read, so the same column can
		''' appear in more than one aggregate.
		''' </summary>
		Public class TearOffAggregateParameter

    
			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
	
			Public ReadOnly Property Numero() As AggregateParameter
				Get
					' No aggregate function is chosen here; the caller sets it on the returned
					' AggregateParameter.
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

			Public ReadOnly Property Espera() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Espera, Parameters.Espera)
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

			Public ReadOnly Property Valor() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Valor, Parameters.Valor)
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


			Private _clause as AggregateClause
		End Class
		#End Region	

		''' <summary>
		''' Cached in the same way as the where properties: one registered AggregateParameter per
		''' column until AggregateClauseReset clears the cache.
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

		Public ReadOnly Property Espera() As AggregateParameter 
			Get
				If _Espera_W Is Nothing Then
					_Espera_W = TearOff.Espera
				End If
				Return _Espera_W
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

		Public ReadOnly Property Valor() As AggregateParameter 
			Get
				If _Valor_W Is Nothing Then
					_Valor_W = TearOff.Valor
				End If
				Return _Valor_W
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

		''' <summary>
		''' One cache field per column, each Nothing until its property is first read and reset by
		''' AggregateClauseReset.
		''' </summary>
		Private _Numero_W As AggregateParameter = Nothing
		Private _Mes_W As AggregateParameter = Nothing
		Private _Anulado_W As AggregateParameter = Nothing
		Private _Espera_W As AggregateParameter = Nothing
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Valor_W As AggregateParameter = Nothing
		Private _Cuentacontable_W As AggregateParameter = Nothing
		Private _FECHACREACION_W As AggregateParameter = Nothing
		Private _CLAVEUSUARIO_W As AggregateParameter = Nothing
		Private _TRASLADO_PYG_W As AggregateParameter = Nothing
		Private _NUM_DOC_ESPERA_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached aggregate parameters, then flushes every aggregate parameter from the
		''' entity's Query so that the cache and the query agree.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Numero_W = Nothing
		_Mes_W = Nothing
		_Anulado_W = Nothing
		_Espera_W = Nothing
		_Fecha_W = Nothing
		_Nit_W = Nothing
		_Valor_W = Nothing
		_Cuentacontable_W = Nothing
		_FECHACREACION_W = Nothing
		_CLAVEUSUARIO_W = Nothing
		_TRASLADO_PYG_W = Nothing
		_NUM_DOC_ESPERA_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' Read directly by the nested TearOffAggregateParameter to reach the entity's Query.
		''' </summary>
		Private _entity As BusinessEntity
		Private _tearOff As TearOffAggregateParameter
    End Class	
#End Region	

End Class
