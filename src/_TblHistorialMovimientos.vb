' Maps the TblHistorialMovimientos table onto a dOOdads SqlClientEntity, so rows can be loaded,
' read, edited and saved through typed properties. Loading runs stored procedures named after the
' table, with the SchemaStoredProcedure prefix placed inside the brackets. Saving runs the insert,
' update and delete commands that the base class gets from the overridden Get*Command methods.
' Those commands are built from the Parameters factory and bound to the columns named in
' ColumnNames. Each column appears twice: as a typed property and as an s_ text property that maps
' an empty string to database null. Ad-hoc filters and aggregates are registered on the entity's
' Query through the lazily created Where and Aggregate objects, and FlushData drops both objects.
#Region "Using Statements"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
#End Region

''' <summary>
''' Declared MustInherit, so callers work through a derived class. The column accessors are
''' Overridable, so that derived class can replace any of them without touching the command or
''' clause plumbing below.
''' </summary>
Public MustInherit Class _TblHistorialMovimientos
	Inherits SqlClientEntity

		''' <summary>
		''' Gives the same table name as both the query source and the mapping name. These are the
		''' only per-table settings the constructor makes; everything else comes from the base
		''' class.
		''' </summary>
		Public Sub New() 
			Me.QuerySource = "TblHistorialMovimientos"
			Me.MappingName = "TblHistorialMovimientos"
		End Sub

	''' <summary>
	''' Defers entirely to the base and adds no defaults. Any starting values for a new row must be
	''' set by the caller after AddNew returns, or by a derived override.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()

	End Sub
	
	''' <summary>
	''' Drops the cached clause objects before the base flush. The next read of Where or Aggregate
	''' then builds a new clause object with empty caches. Without this, a clause would keep handing
	''' back parameters cached before the flush.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	
		
	#Region "LoadAll"
	
	''' <summary>
	''' Runs the load-all procedure and returns LoadFromSql's Boolean result unchanged. The schema
	''' prefix and procedure name are concatenated inside one pair of brackets, so whatever
	''' SchemaStoredProcedure holds becomes part of that bracketed name.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		' Passes Nothing rather than an empty dictionary, so the procedure is called with no
		' parameters at all.
		Dim parameters As ListDictionary = Nothing

		
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TblHistorialMovimientosLoadAll]", parameters, CommandType.StoredProcedure)

	End Function

	#End Region
	
	#Region "LoadByPrimaryKey"
	
	''' <summary>
	''' Builds a one-entry parameter list holding the key and runs the primary-key procedure.
	''' Whether a row was found is not checked here; the Boolean comes straight from LoadFromSql.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(Id As Integer) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The dictionary key is a fresh @Id SqlParameter (Int) from the Parameters factory, and
		' the value is the id to send.
		parameters.Add(_TblHistorialMovimientos.Parameters.Id, Id)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TblHistorialMovimientosLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function

	#End Region
	

	#Region "Properties"
		
	''' <summary>
	''' The typed accessors read and write the current row by column name through the base get/set
	''' helpers and hold no state of their own. What a getter yields for a null column is decided by
	''' the base helper, so use IsColumnNull or the s_ property when null matters.
	''' </summary>
	Public Overridable Property Id As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Id)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Id, Value)
		End Set
	End Property

	''' <summary>
	''' Usuario travels as VarChar with size 20 in every command built below.
	''' </summary>
	Public Overridable Property Usuario As String
		Get
			Return MyBase.GetString(ColumnNames.Usuario)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Usuario, Value)
		End Set
	End Property

	''' <summary>
	''' A DateTime column. Its text form, used by s_Fecha, is produced and parsed by the base
	''' helpers, not here.
	''' </summary>
	Public Overridable Property Fecha As DateTime
		Get
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property

	''' <summary>
	''' Numero is a text column, not numeric: it is read and written with the string helpers and
	''' sent as VarChar(20).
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
	''' Modulo is a text column sent as VarChar(20).
	''' </summary>
	Public Overridable Property Modulo As String
		Get
			Return MyBase.GetString(ColumnNames.Modulo)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Modulo, Value)
		End Set
	End Property

	''' <summary>
	''' Proceso is an Integer column and is sent as Int.
	''' </summary>
	Public Overridable Property Proceso As Integer
		Get
			Return MyBase.GetInteger(ColumnNames.Proceso)
		End Get
		Set(ByVal Value As Integer)
			MyBase.SetInteger(ColumnNames.Proceso, Value)
		End Set
	End Property

	''' <summary>
	''' Referencia is a text column sent as VarChar(20).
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
	''' Bodega is sent as VarChar with size 3. For a variable-length type, SqlParameter transmits at
	''' most Size characters, so only the first three characters of a longer value are sent.
	''' </summary>
	Public Overridable Property Bodega As String
		Get
			Return MyBase.GetString(ColumnNames.Bodega)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Bodega, Value)
		End Set
	End Property

	''' <summary>
	''' The four Decimal amounts are read and written independently. Nothing in this class derives
	''' SaldoFinal from SaldoInicial, Suma or Resta, so keeping them consistent is left to whoever
	''' sets them.
	''' </summary>
	Public Overridable Property SaldoInicial As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.SaldoInicial)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.SaldoInicial, Value)
		End Set
	End Property

	Public Overridable Property Suma As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Suma)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Suma, Value)
		End Set
	End Property

	Public Overridable Property Resta As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.Resta)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.Resta, Value)
		End Set
	End Property

	Public Overridable Property SaldoFinal As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.SaldoFinal)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.SaldoFinal, Value)
		End Set
	End Property


	#End Region	
	
	#Region "String Properties"

		#Region "s_Id"
		''' <summary>
		''' Every s_ property follows the same text-to-null contract. The getter returns
		''' String.Empty for a null column and otherwise the base helper's text form of the value.
		''' The setter nulls the column for an empty string, and otherwise converts the text through
		''' the base helper and stores the result through the typed property. For example, s_Id = ""
		''' makes Id null, and s_Id = "42" converts the text and assigns it to Id.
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
				' VB's = operator treats a Nothing string as equal to String.Empty, so assigning
				' Nothing also takes this branch and nulls the column instead of failing in the
				' conversion.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property
		#End Region	

		#Region "s_Usuario"
		''' <summary>
		''' Because an empty string means null here, s_Usuario cannot store an empty string in the
		''' column. Assign Usuario directly when an empty value, rather than null, must be saved.
		''' </summary>
		Public Overridable Property s_Usuario As String
			Get
				If Me.IsColumnNull(ColumnNames.Usuario) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Usuario)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Usuario)
				Else
					Me.Usuario = MyBase.SetStringAsString(ColumnNames.Usuario, Value)
				End If
			End Set
		End Property
		#End Region	

		#Region "s_Fecha"
		''' <summary>
		''' The getter's output and the setter's accepted input both go through the base DateTime
		''' helpers, so the text format comes from them. A string read here and written back makes
		''' the same round trip.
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
		#End Region	

		#Region "s_Numero"
		''' <summary>
		''' Same empty-means-null rule as s_Usuario. An empty Numero read back from the database
		''' returns "", and writing that "" back turns it into null.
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
		#End Region	

		#Region "s_Modulo"
		''' <summary>
		''' Same empty-to-null contract for the Modulo text column.
		''' </summary>
		Public Overridable Property s_Modulo As String
			Get
				If Me.IsColumnNull(ColumnNames.Modulo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Modulo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Modulo)
				Else
					Me.Modulo = MyBase.SetStringAsString(ColumnNames.Modulo, Value)
				End If
			End Set
		End Property
		#End Region	

		#Region "s_Proceso"
		''' <summary>
		''' Integer column: text is converted by the base integer helper, so non-numeric input is
		''' handled by that helper, not here.
		''' </summary>
		Public Overridable Property s_Proceso As String
			Get
				If Me.IsColumnNull(ColumnNames.Proceso) Then
					Return String.Empty
				Else
					Return MyBase.GetIntegerAsString(ColumnNames.Proceso)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Proceso)
				Else
					Me.Proceso = MyBase.SetIntegerAsString(ColumnNames.Proceso, Value)
				End If
			End Set
		End Property
		#End Region	

		#Region "s_Referencia"
		''' <summary>
		''' Same empty-to-null contract for the Referencia text column.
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
		#End Region	

		#Region "s_Bodega"
		''' <summary>
		''' Same empty-to-null contract. The three-character limit on Bodega applies only when the
		''' command is sent, not when the value is set here.
		''' </summary>
		Public Overridable Property s_Bodega As String
			Get
				If Me.IsColumnNull(ColumnNames.Bodega) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Bodega)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Bodega)
				Else
					Me.Bodega = MyBase.SetStringAsString(ColumnNames.Bodega, Value)
				End If
			End Set
		End Property
		#End Region	

		#Region "s_SaldoInicial"
		''' <summary>
		''' Decimal columns use the base decimal helpers for both directions, so "" and null are the
		''' only values this class treats specially.
		''' </summary>
		Public Overridable Property s_SaldoInicial As String
			Get
				If Me.IsColumnNull(ColumnNames.SaldoInicial) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.SaldoInicial)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.SaldoInicial)
				Else
					Me.SaldoInicial = MyBase.SetDecimalAsString(ColumnNames.SaldoInicial, Value)
				End If
			End Set
		End Property
		#End Region	

		#Region "s_Suma"
		''' <summary>
		''' Same decimal pattern as s_SaldoInicial, for Suma.
		''' </summary>
		Public Overridable Property s_Suma As String
			Get
				If Me.IsColumnNull(ColumnNames.Suma) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Suma)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Suma)
				Else
					Me.Suma = MyBase.SetDecimalAsString(ColumnNames.Suma, Value)
				End If
			End Set
		End Property
		#End Region	

		#Region "s_Resta"
		''' <summary>
		''' Same decimal pattern as s_SaldoInicial, for Resta.
		''' </summary>
		Public Overridable Property s_Resta As String
			Get
				If Me.IsColumnNull(ColumnNames.Resta) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.Resta)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Resta)
				Else
					Me.Resta = MyBase.SetDecimalAsString(ColumnNames.Resta, Value)
				End If
			End Set
		End Property
		#End Region	

		#Region "s_SaldoFinal"
		''' <summary>
		''' Same decimal pattern as s_SaldoInicial, for SaldoFinal.
		''' </summary>
		Public Overridable Property s_SaldoFinal As String
			Get
				If Me.IsColumnNull(ColumnNames.SaldoFinal) Then
					Return String.Empty
				Else
					Return MyBase.GetDecimalAsString(ColumnNames.SaldoFinal)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.SaldoFinal)
				Else
					Me.SaldoFinal = MyBase.SetDecimalAsString(ColumnNames.SaldoFinal, Value)
				End If
			End Set
		End Property
		#End Region	


	#End Region  
	
	#Region "Where Clause"
    ''' <summary>
    ''' Created on first read and then reused, so all filter conditions set through Where during one
    ''' query build share one clause object and its cache. FlushData sets the field back to Nothing,
    ''' which forces a new clause on the next read.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
      Get
        If Me._whereClause Is Nothing Then
          Me._whereClause = new WhereClause(Me)
        End If
        Return Me._whereClause
      End Get
    End Property
	
    ''' <summary>
    ''' Lazily built in the same way as Where, and likewise reset by FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
      Get
        If Me._aggregateClause Is Nothing Then
          Me._aggregateClause = New AggregateClause(Me)
        End If
        Return Me._aggregateClause
      End Get
    End Property
	
    ''' <summary>
    ''' Both fields start as Nothing and are filled only on demand by the properties above.
    ''' </summary>
    Private _whereClause As WhereClause = Nothing
    Private _aggregateClause As AggregateClause = Nothing
  #End Region	

	#Region "Commands"
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TblHistorialMovimientosInsert]"

		CreateParameters(cmd)

		Dim p As SqlParameter
		' Parameters.Id is built here only to obtain its name, "@Id". The lookup finds the
		' instance CreateParameters already added, and the temporary one is discarded.
		p = cmd.Parameters(Parameters.Id.ParameterName)
		' As an output parameter, @Id carries back whatever value the procedure writes. Because
		' its SourceColumn is Id, an adapter running this command can copy that value into the row
		' after the insert.
		p.Direction = ParameterDirection.Output

		Return cmd

	End Function

	''' <summary>
	''' Update sends all twelve columns, including Id, as input parameters with their current row
	''' values.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TblHistorialMovimientosUpdate]"

		CreateParameters(cmd)

		Return cmd

	End Function

	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TblHistorialMovimientosDelete]"

		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		Return cmd

	End Function

	''' <summary>
	''' Adds one parameter per column, each bound by SourceColumn to the matching column and reading
	''' the row's current version. With CommandType.StoredProcedure, SqlClient passes parameters by
	''' name, so their order here does not have to match the procedure's.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)

		Dim p As SqlParameter
		' Each Parameters property returns a new SqlParameter. That matters because a SqlParameter
		' can belong to only one parameter collection, and the insert, update and delete commands
		' each need their own set.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Usuario)
		p.SourceColumn = ColumnNames.Usuario
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Numero)
		p.SourceColumn = ColumnNames.Numero
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Modulo)
		p.SourceColumn = ColumnNames.Modulo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Proceso)
		p.SourceColumn = ColumnNames.Proceso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Referencia)
		p.SourceColumn = ColumnNames.Referencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Bodega)
		p.SourceColumn = ColumnNames.Bodega
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SaldoInicial)
		p.SourceColumn = ColumnNames.SaldoInicial
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Suma)
		p.SourceColumn = ColumnNames.Suma
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Resta)
		p.SourceColumn = ColumnNames.Resta
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.SaldoFinal)
		p.SourceColumn = ColumnNames.SaldoFinal
		p.SourceVersion = DataRowVersion.Current

	End Sub
	#End Region

  #Region "Where Clause"
    ''' <summary>
    ''' Holds the filter conditions for the owning entity. Each column property creates its
    ''' WhereParameter once, registers it with the entity's Query and returns the cached instance on
    ''' later reads.
    ''' </summary>
    Public class WhereClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

    #Region "TearOff's"
		''' <summary>
		''' Unlike the cached properties of WhereClause, every read of a TearOff property creates a
		''' new WhereParameter and registers it with the Query. This is how two conditions on the
		''' same column, such as a lower and an upper bound on Fecha, can be added.
		''' </summary>
		Public class TearOffWhereParameter

			Public Sub New(ByVal clause As WhereClause)
				Me._clause = clause
			End Sub
	
			Public ReadOnly Property Id() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Same tear-off pattern as Id: each read adds a new Usuario condition.
			''' </summary>
			Public ReadOnly Property Usuario() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Usuario, Parameters.Usuario)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Fecha() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Fecha, Parameters.Fecha)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Numero() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Numero, Parameters.Numero)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Modulo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Modulo, Parameters.Modulo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Proceso() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Proceso, Parameters.Proceso)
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

			Public ReadOnly Property Bodega() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Bodega, Parameters.Bodega)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property SaldoInicial() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SaldoInicial, Parameters.SaldoInicial)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Suma() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Suma, Parameters.Suma)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Resta() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Resta, Parameters.Resta)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Same tear-off pattern, for SaldoFinal.
			''' </summary>
			Public ReadOnly Property SaldoFinal() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.SaldoFinal, Parameters.SaldoFinal)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			Private _clause as WhereClause
		End Class
		
		''' <summary>
		''' A single tear-off object is created per clause and reused; it holds no state beyond the
		''' back reference to its clause.
		''' </summary>
		Public ReadOnly Property TearOff() As TearOffWhereParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffWhereParameter
    #End Region	

		''' <summary>
		''' The first read registers a condition through TearOff.Id and caches it. Later reads
		''' return that same parameter, so Where.Id read twice adds only one condition. For a second
		''' Id condition, read Where.TearOff.Id instead.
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
		''' Same cache-on-first-read rule as Id, for Usuario.
		''' </summary>
		Public ReadOnly Property Usuario() As WhereParameter 
			Get 
				If _Usuario_W Is Nothing Then
					_Usuario_W = TearOff.Usuario
				End If
				Return _Usuario_W
			End Get
		End Property

		''' <summary>
		''' Same cache-on-first-read rule, for Fecha. A date range needs the cached Fecha for one
		''' bound and TearOff.Fecha for the other.
		''' </summary>
		Public ReadOnly Property Fecha() As WhereParameter 
			Get 
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Numero() As WhereParameter 
			Get 
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Modulo() As WhereParameter 
			Get 
				If _Modulo_W Is Nothing Then
					_Modulo_W = TearOff.Modulo
				End If
				Return _Modulo_W
			End Get
		End Property

		Public ReadOnly Property Proceso() As WhereParameter 
			Get 
				If _Proceso_W Is Nothing Then
					_Proceso_W = TearOff.Proceso
				End If
				Return _Proceso_W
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

		Public ReadOnly Property Bodega() As WhereParameter 
			Get 
				If _Bodega_W Is Nothing Then
					_Bodega_W = TearOff.Bodega
				End If
				Return _Bodega_W
			End Get
		End Property

		Public ReadOnly Property SaldoInicial() As WhereParameter 
			Get 
				If _SaldoInicial_W Is Nothing Then
					_SaldoInicial_W = TearOff.SaldoInicial
				End If
				Return _SaldoInicial_W
			End Get
		End Property

		Public ReadOnly Property Suma() As WhereParameter 
			Get 
				If _Suma_W Is Nothing Then
					_Suma_W = TearOff.Suma
				End If
				Return _Suma_W
			End Get
		End Property

		Public ReadOnly Property Resta() As WhereParameter 
			Get 
				If _Resta_W Is Nothing Then
					_Resta_W = TearOff.Resta
				End If
				Return _Resta_W
			End Get
		End Property

		''' <summary>
		''' Same cache-on-first-read rule, for SaldoFinal.
		''' </summary>
		Public ReadOnly Property SaldoFinal() As WhereParameter 
			Get 
				If _SaldoFinal_W Is Nothing Then
					_SaldoFinal_W = TearOff.SaldoFinal
				End If
				Return _SaldoFinal_W
			End Get
		End Property

	
			''' <summary>
			''' One cache slot per column. Nothing means that column has no condition registered
			''' through the cached properties since the last reset.
			''' </summary>
			Private _Id_W As WhereParameter = Nothing
			Private _Usuario_W As WhereParameter = Nothing
			Private _Fecha_W As WhereParameter = Nothing
			Private _Numero_W As WhereParameter = Nothing
			Private _Modulo_W As WhereParameter = Nothing
			Private _Proceso_W As WhereParameter = Nothing
			Private _Referencia_W As WhereParameter = Nothing
			Private _Bodega_W As WhereParameter = Nothing
			Private _SaldoInicial_W As WhereParameter = Nothing
			Private _Suma_W As WhereParameter = Nothing
			Private _Resta_W As WhereParameter = Nothing
			Private _SaldoFinal_W As WhereParameter = Nothing

		''' <summary>
		''' Clears both sides of the filter state. Clearing only the caches would leave the old
		''' conditions in the Query. Flushing only the Query would leave cached parameters that the
		''' Query no longer holds, so changes made through them would be ignored.
		''' </summary>
		Public Sub WhereClauseReset()

		_Id_W = Nothing
		_Usuario_W = Nothing
		_Fecha_W = Nothing
		_Numero_W = Nothing
		_Modulo_W = Nothing
		_Proceso_W = Nothing
		_Referencia_W = Nothing
		_Bodega_W = Nothing
		_SaldoInicial_W = Nothing
		_Suma_W = Nothing
		_Resta_W = Nothing
		_SaldoFinal_W = Nothing
				Me._entity.Query.FlushWhereParameters()

		End Sub
	
		Private _entity As BusinessEntity
    End Class	

    ''' <summary>
    ''' Mirrors WhereClause for aggregate expressions. Cached column properties register an
    ''' AggregateParameter once, and the tear-off registers a new one on every read.
    ''' </summary>
    Public class AggregateClause

		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub

    #Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read of a property here registers a new AggregateParameter, so one column can
		''' appear in several aggregates.
		''' </summary>
		Public class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
	
		''' <summary>
		''' The local is named where but holds an aggregate parameter, which goes to
		''' AddAggregateParameter rather than to the filter list.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Usuario() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Usuario, Parameters.Usuario)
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

		Public ReadOnly Property Numero() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Numero, Parameters.Numero)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Modulo() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Modulo, Parameters.Modulo)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Proceso() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Proceso, Parameters.Proceso)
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

		Public ReadOnly Property Bodega() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Bodega, Parameters.Bodega)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property SaldoInicial() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SaldoInicial, Parameters.SaldoInicial)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Suma() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Suma, Parameters.Suma)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property Resta() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Resta, Parameters.Resta)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property

		Public ReadOnly Property SaldoFinal() As AggregateParameter
			Get
				Dim where As AggregateParameter = New AggregateParameter(ColumnNames.SaldoFinal, Parameters.SaldoFinal)
				Me._clause._entity.Query.AddAggregateParameter(where)
				Return where
			End Get
		End Property


			Private _clause as AggregateClause
		End Class
		
		''' <summary>
		''' A single tear-off object is created lazily per aggregate clause, as in WhereClause.
		''' </summary>
		Public ReadOnly Property TearOff() As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

		Private _tearOff As TearOffAggregateParameter
    #End Region	

		''' <summary>
		''' Registers one aggregate for Id on first read and returns the cached instance afterwards.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Usuario() As AggregateParameter 
			Get
				If _Usuario_W Is Nothing Then
					_Usuario_W = TearOff.Usuario
				End If
				Return _Usuario_W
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

		Public ReadOnly Property Numero() As AggregateParameter 
			Get
				If _Numero_W Is Nothing Then
					_Numero_W = TearOff.Numero
				End If
				Return _Numero_W
			End Get
		End Property

		Public ReadOnly Property Modulo() As AggregateParameter 
			Get
				If _Modulo_W Is Nothing Then
					_Modulo_W = TearOff.Modulo
				End If
				Return _Modulo_W
			End Get
		End Property

		Public ReadOnly Property Proceso() As AggregateParameter 
			Get
				If _Proceso_W Is Nothing Then
					_Proceso_W = TearOff.Proceso
				End If
				Return _Proceso_W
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

		Public ReadOnly Property Bodega() As AggregateParameter 
			Get
				If _Bodega_W Is Nothing Then
					_Bodega_W = TearOff.Bodega
				End If
				Return _Bodega_W
			End Get
		End Property

		Public ReadOnly Property SaldoInicial() As AggregateParameter 
			Get
				If _SaldoInicial_W Is Nothing Then
					_SaldoInicial_W = TearOff.SaldoInicial
				End If
				Return _SaldoInicial_W
			End Get
		End Property

		Public ReadOnly Property Suma() As AggregateParameter 
			Get
				If _Suma_W Is Nothing Then
					_Suma_W = TearOff.Suma
				End If
				Return _Suma_W
			End Get
		End Property

		Public ReadOnly Property Resta() As AggregateParameter 
			Get
				If _Resta_W Is Nothing Then
					_Resta_W = TearOff.Resta
				End If
				Return _Resta_W
			End Get
		End Property

		Public ReadOnly Property SaldoFinal() As AggregateParameter 
			Get
				If _SaldoFinal_W Is Nothing Then
					_SaldoFinal_W = TearOff.SaldoFinal
				End If
				Return _SaldoFinal_W
			End Get
		End Property

	
			''' <summary>
			''' Cache slots for the aggregate properties, separate from the WhereClause slots with
			''' the same names.
			''' </summary>
			Private _Id_W As AggregateParameter = Nothing
			Private _Usuario_W As AggregateParameter = Nothing
			Private _Fecha_W As AggregateParameter = Nothing
			Private _Numero_W As AggregateParameter = Nothing
			Private _Modulo_W As AggregateParameter = Nothing
			Private _Proceso_W As AggregateParameter = Nothing
			Private _Referencia_W As AggregateParameter = Nothing
			Private _Bodega_W As AggregateParameter = Nothing
			Private _SaldoInicial_W As AggregateParameter = Nothing
			Private _Suma_W As AggregateParameter = Nothing
			Private _Resta_W As AggregateParameter = Nothing
			Private _SaldoFinal_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the aggregate caches and empties the Query's aggregate list together, for the
		''' same reason as WhereClauseReset.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Usuario_W = Nothing
		_Fecha_W = Nothing
		_Numero_W = Nothing
		_Modulo_W = Nothing
		_Proceso_W = Nothing
		_Referencia_W = Nothing
		_Bodega_W = Nothing
		_SaldoInicial_W = Nothing
		_Suma_W = Nothing
		_Resta_W = Nothing
		_SaldoFinal_W = Nothing
				Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
    End Class	
	#End Region	

	#Region "Parameters"
	''' <summary>
	''' Factory for the parameter definitions shared by loading, saving and clause building. Each
	''' property returns a new instance on every read, so changing Direction or SourceColumn on one
	''' never affects another command.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' Size 0 for Int, DateTime and Decimal: these types have a fixed size, so no length limit
		''' applies.
		''' </summary>
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Usuario As SqlParameter
			Get
				' VarChar with size 20, the limit for Usuario, Numero, Modulo and Referencia.
				Return New SqlParameter("@Usuario", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Numero As SqlParameter
			Get
				Return New SqlParameter("@Numero", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Modulo As SqlParameter
			Get
				Return New SqlParameter("@Modulo", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Proceso As SqlParameter
			Get
				Return New SqlParameter("@Proceso", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Referencia As SqlParameter
			Get
				Return New SqlParameter("@Referencia", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Bodega As SqlParameter
			Get
				Return New SqlParameter("@Bodega", SqlDbType.VarChar, 3)
			End Get
		End Property

		''' <summary>
		''' Only the type is given for the Decimal parameters; precision and scale are not set here.
		''' </summary>
		Public Shared ReadOnly Property SaldoInicial As SqlParameter
			Get
				Return New SqlParameter("@SaldoInicial", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Suma As SqlParameter
			Get
				Return New SqlParameter("@Suma", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Resta As SqlParameter
			Get
				Return New SqlParameter("@Resta", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property SaldoFinal As SqlParameter
			Get
				Return New SqlParameter("@SaldoFinal", SqlDbType.Decimal, 0)
			End Get
		End Property


	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Database column names, used as keys into the row and as SourceColumn bindings. They
	''' currently equal the property names, but the two sets are kept apart so either can change.
	''' </summary>
	Public class ColumnNames
		
		Public Const Id As String = "Id"
		Public Const Usuario As String = "Usuario"
		Public Const Fecha As String = "Fecha"
		Public Const Numero As String = "Numero"
		Public Const Modulo As String = "Modulo"
		Public Const Proceso As String = "Proceso"
		Public Const Referencia As String = "Referencia"
		Public Const Bodega As String = "Bodega"
		Public Const SaldoInicial As String = "SaldoInicial"
		Public Const Suma As String = "Suma"
		Public Const Resta As String = "Resta"
		Public Const SaldoFinal As String = "SaldoFinal"

	''' <summary>
	''' Builds its lookup table on first call, then maps a column name to a property name. Hashtable
	''' keys compare case-sensitively by default, and an unknown name yields Nothing: "Suma" returns
	''' "Suma", while "suma" returns Nothing.
	''' </summary>
	Shared Public Function ToPropertyName(ByVal columnName As String) As String

		If ht Is Nothing Then
			
			ht = new Hashtable
			
			ht(Id) = _TblHistorialMovimientos.PropertyNames.Id
			ht(Usuario) = _TblHistorialMovimientos.PropertyNames.Usuario
			ht(Fecha) = _TblHistorialMovimientos.PropertyNames.Fecha
			ht(Numero) = _TblHistorialMovimientos.PropertyNames.Numero
			ht(Modulo) = _TblHistorialMovimientos.PropertyNames.Modulo
			ht(Proceso) = _TblHistorialMovimientos.PropertyNames.Proceso
			ht(Referencia) = _TblHistorialMovimientos.PropertyNames.Referencia
			ht(Bodega) = _TblHistorialMovimientos.PropertyNames.Bodega
			ht(SaldoInicial) = _TblHistorialMovimientos.PropertyNames.SaldoInicial
			ht(Suma) = _TblHistorialMovimientos.PropertyNames.Suma
			ht(Resta) = _TblHistorialMovimientos.PropertyNames.Resta
			ht(SaldoFinal) = _TblHistorialMovimientos.PropertyNames.SaldoFinal

		End If
		
		Return CType(ht(columnName), String)

	End Function
	
	''' <summary>
	''' A separate shared table from the one in PropertyNames, even though both use the name ht.
	''' </summary>
	Shared Private ht As Hashtable = Nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	Public class PropertyNames
		
		Public Const Id As String = "Id"
		Public Const Usuario As String = "Usuario"
		Public Const Fecha As String = "Fecha"
		Public Const Numero As String = "Numero"
		Public Const Modulo As String = "Modulo"
		Public Const Proceso As String = "Proceso"
		Public Const Referencia As String = "Referencia"
		Public Const Bodega As String = "Bodega"
		Public Const SaldoInicial As String = "SaldoInicial"
		Public Const Suma As String = "Suma"
		Public Const Resta As String = "Resta"
		Public Const SaldoFinal As String = "SaldoFinal"

	''' <summary>
	''' The inverse of ColumnNames.ToPropertyName, filled lazily in the same way. An unknown or
	''' differently cased property name returns Nothing.
	''' </summary>
	Shared Public Function ToColumnName(ByVal propertyName As String) As String

		If ht Is Nothing Then
			
			ht = new Hashtable
			
			ht(Id) = _TblHistorialMovimientos.ColumnNames.Id
			ht(Usuario) = _TblHistorialMovimientos.ColumnNames.Usuario
			ht(Fecha) = _TblHistorialMovimientos.ColumnNames.Fecha
			ht(Numero) = _TblHistorialMovimientos.ColumnNames.Numero
			ht(Modulo) = _TblHistorialMovimientos.ColumnNames.Modulo
			ht(Proceso) = _TblHistorialMovimientos.ColumnNames.Proceso
			ht(Referencia) = _TblHistorialMovimientos.ColumnNames.Referencia
			ht(Bodega) = _TblHistorialMovimientos.ColumnNames.Bodega
			ht(SaldoInicial) = _TblHistorialMovimientos.ColumnNames.SaldoInicial
			ht(Suma) = _TblHistorialMovimientos.ColumnNames.Suma
			ht(Resta) = _TblHistorialMovimientos.ColumnNames.Resta
			ht(SaldoFinal) = _TblHistorialMovimientos.ColumnNames.SaldoFinal

		End If
		
		Return CType(ht(propertyName), String)

	End Function
	
	''' <summary>
	''' Belongs to PropertyNames only and is filled on the first ToColumnName call.
	''' </summary>
	Shared Private ht As Hashtable = Nothing			
	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ text properties, one per column. Use them wherever the text form of a column
	''' is looked up by name instead of the typed property.
	''' </summary>
	Public class StringPropertyNames
		
		Public Const Id As String = "s_Id"
		Public Const Usuario As String = "s_Usuario"
		Public Const Fecha As String = "s_Fecha"
		Public Const Numero As String = "s_Numero"
		Public Const Modulo As String = "s_Modulo"
		Public Const Proceso As String = "s_Proceso"
		Public Const Referencia As String = "s_Referencia"
		Public Const Bodega As String = "s_Bodega"
		Public Const SaldoInicial As String = "s_SaldoInicial"
		Public Const Suma As String = "s_Suma"
		Public Const Resta As String = "s_Resta"
		Public Const SaldoFinal As String = "s_SaldoFinal"

	End Class
	#End Region		
	
End Class
