Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

#Region "Auto generated classes for table RegistroEvalucionEmpresasTransporte"

	'---------------------------------------------------------------------------------------------------
	' _RegistroEvalucionEmpresasTransporte
	'---------------------------------------------------------------------------------------------------
''' <summary>
''' Base entity for the RegistroEvalucionEmpresasTransporte table. It is MustInherit, so callers
''' work through a derived class, and every Overridable member here can be replaced there. Load,
''' insert, update and delete each go through a named stored procedure. Where and Aggregate
''' instead hand their parameters to the entity's Query object.
''' </summary>
Public MustInherit Class _RegistroEvalucionEmpresasTransporte
	Inherits SqlClientEntity

	''' <summary>
	''' VB calls the base class's parameterless constructor before this body runs. Both names below
	''' are therefore set before any caller can load, query or save through the instance.
	''' </summary>
	Public Sub New()
		' The query source and the mapping name are both the bare table name. If the table is
		' renamed, these two strings change along with every procedure name in this file,
		' since each of those embeds the table name too.
		Me.QuerySource = "RegistroEvalucionEmpresasTransporte"
		Me.MappingName = "RegistroEvalucionEmpresasTransporte"
	End Sub

	''' <summary>
	''' This override only forwards to the base. No column gets a default here, so a new row
	''' holds nothing for a column until the caller sets it. The one exception is Consecutivo,
	''' which the insert procedure supplies.
	''' </summary>
	Public Overrides Sub AddNew()
		' Nothing is assigned after the base call. A new row carries only what the base gives it
		' plus whatever the caller then sets through the typed or s_ properties.
		MyBase.AddNew()
	End Sub

	''' <summary>
	''' The cached clause objects are dropped before the base flush. The next read of Where or
	''' Aggregate then builds fresh ones, so a parameter object cached for an earlier query is
	''' never handed back after the data is flushed.
	''' </summary>
	Public Overrides Sub FlushData()
		' Dropping these references does not call WhereClauseReset or AggregateClauseReset, so
		' this override removes no parameter from the Query itself. Whether the Query's lists are
		' emptied is left to MyBase.FlushData.
		Me._whereClause = Nothing
		' An AggregateParameter a caller still holds from the old clause is no longer returned by
		' Aggregate. The next read of Aggregate builds a new AggregateClause whose cache fields
		' all start as Nothing.
		Me._aggregateClause = Nothing
		' The base flush runs only after both caches are cleared. If it raises an error, the
		' entity is already without its old clause objects.
		MyBase.FlushData()
	End Sub

	''' <summary>
	''' Loads every row through the LoadAll procedure. The parameter list is Nothing, not an
	''' empty list, and the Boolean is whatever LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean
		' Nothing from Where or Aggregate is passed in this call. Only the command text, this
		' Nothing list and the command type reach LoadFromSql, so this method hands the procedure
		' no arguments.
		Dim paramList As ListDictionary = Nothing
		' The command text is SchemaStoredProcedure followed directly by the fixed procedure
		' name, inside one pair of brackets. No separator is inserted between the two, so any
		' separator the prefix needs must already be part of it.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_RegistroEvalucionEmpresasTransporteLoadAll]", paramList, CommandType.StoredProcedure)
	End Function

	''' <summary>
	''' Consecutivo is the key. It is the only value passed to this procedure and to the delete
	''' procedure, and insert returns it as an output. The method is Overridable, so a derived
	''' class can change how one record is fetched.
	''' </summary>
	Public Overridable Function LoadByPrimaryKey(ByVal Consecutivo As Integer) As Boolean
		' For example, LoadByPrimaryKey(7) builds a list with one entry: the @Consecutivo
		' parameter object as key and 7 as value. It then runs the LoadByPrimaryKey procedure with
		' that list. The key is a parameter object, not a name string, so the SQL type travels
		' with the name.
		Dim paramList As ListDictionary = New ListDictionary
		' The parameter comes from Parameters.Consecutivo. Its name and type (@Consecutivo,
		' Int) are therefore the same ones the insert, update and delete commands use.
		paramList.Add(_RegistroEvalucionEmpresasTransporte.Parameters.Consecutivo, Consecutivo)
		' LoadAll is not Overridable but this method is. A derived class can therefore change how
		' one record is fetched, but not the full load. The Boolean from LoadFromSql is passed
		' back unchanged.
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_RegistroEvalucionEmpresasTransporteLoadByPrimaryKey]", paramList, CommandType.StoredProcedure)
	End Function

#Region "Properties"

	''' <summary>
	''' Typed accessors read and write one column each by its ColumnNames constant and do no
	''' null check of their own. Where a column may hold NULL, use the matching s_ property,
	''' which turns NULL into an empty string. For a new row, Consecutivo's value is not sent by
	''' the insert command, because that parameter is output only.
	''' </summary>
	Public Overridable Property Consecutivo As Integer
		Get
			' The typed accessors name their column only through ColumnNames. Renaming that
			' constant moves this getter, the setter, the command binding and every where or
			' aggregate parameter on the column at once.
			Return MyBase.GetInteger(ColumnNames.Consecutivo)
		End Get
		Set(ByVal Value As Integer)
			' Insert ignores this value because its key parameter is output only. Update and
			' delete both read this column when they run, so changing it on a loaded row changes
			' the @Consecutivo those two procedures receive.
			MyBase.SetInteger(ColumnNames.Consecutivo, Value)
		End Set
	End Property

	''' <summary>
	''' Fecha, Desde and Hasta are sent as SqlDbType.DateTime, which covers a narrower range
	''' than .NET DateTime. An unset DateTime (DateTime.MinValue) lies outside it and fails when
	''' the command runs.
	''' </summary>
	Public Overridable Property Fecha As DateTime
		Get
			' The column read here feeds @Fecha in the insert and update commands, which
			' CreateParameters binds to ColumnNames.Fecha. The delete command carries only the key
			' and never sends Fecha.
			Return MyBase.GetDateTime(ColumnNames.Fecha)
		End Get
		Set(ByVal Value As DateTime)
			' Nothing here compares Fecha with Desde or Hasta. The value is written to the row as
			' passed, and any problem with it appears only when a command carrying it runs.
			MyBase.SetDateTime(ColumnNames.Fecha, Value)
		End Set
	End Property

	''' <summary>
	''' Empresa is sent as VarChar with size 20, and the parameter cuts a longer string to its
	''' size. For example, a 25-character name is saved as its first 20 characters. VarChar is
	''' not Unicode, so characters outside the server's code page may not be kept.
	''' </summary>
	Public Overridable Property Empresa As String
		Get
			' The 20-character cap belongs to the @Empresa parameter, not to this getter or its
			' setter. Neither accessor shortens the string in its own code.
			Return MyBase.GetString(ColumnNames.Empresa)
		End Get
		Set(ByVal Value As String)
			' Assigning Nothing here hands Nothing to SetString. To store NULL deliberately,
			' assign "" to s_Empresa, which goes through SetColumnNull instead.
			MyBase.SetString(ColumnNames.Empresa, Value)
		End Set
	End Property

	''' <summary>
	''' Desde and Hasta are separate columns. Nothing in this class relates them, so their order
	''' is whatever the caller stores.
	''' </summary>
	Public Overridable Property Desde As DateTime
		Get
			' Feeds @Desde in the insert and update commands through ColumnNames.Desde. Like Fecha
			' and Hasta, it is sent as SqlDbType.DateTime with no size.
			Return MyBase.GetDateTime(ColumnNames.Desde)
		End Get
		Set(ByVal Value As DateTime)
			' Filters on this column go through Where.Desde or TearOff.Desde, which build their
			' parameters from the same ColumnNames.Desde string this setter writes to.
			MyBase.SetDateTime(ColumnNames.Desde, Value)
		End Set
	End Property

	Public Overridable Property Hasta As DateTime
		Get
			' GetDateTime reads by ColumnNames.Hasta. Filters and aggregates on Hasta use the same
			' constant, so all three stay pointed at one column.
			Return MyBase.GetDateTime(ColumnNames.Hasta)
		End Get
		Set(ByVal Value As DateTime)
			MyBase.SetDateTime(ColumnNames.Hasta, Value)
		End Set
	End Property

	''' <summary>
	''' Every score, count and total below is Decimal both here and in its SQL parameter. No
	''' column is computed from another in this class: totals and obtained scores hold exactly
	''' what the caller assigns.
	''' </summary>
	Public Overridable Property ServicioPrestadosPeriodo As Decimal
		Get
			' The value goes to @ServicioPrestadosPeriodo in both insert and update. It stands
			' alone, with no assigned or obtained score beside it in this class.
			Return MyBase.GetDecimal(ColumnNames.ServicioPrestadosPeriodo)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.ServicioPrestadosPeriodo, Value)
		End Set
	End Property

	''' <summary>
	''' After-sales group: assigned score, complaint counts, total demerits and obtained score,
	''' each stored as its own column.
	''' </summary>
	Public Overridable Property PosVentaPuntajeAsignado As Decimal
		Get
			' Fed to @PosVentaPuntajeAsignado by CreateParameters. Reading it gives the assigned
			' score as stored, and nothing here compares it with PosVentaPuntajeObtenido.
			Return MyBase.GetDecimal(ColumnNames.PosVentaPuntajeAsignado)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PosVentaPuntajeAsignado, Value)
		End Set
	End Property

	''' <summary>
	''' Counts such as this one are Decimal, not Integer. A fractional value like 2.5 is accepted by
	''' the setter and sent as is, because nothing here rounds it to a whole number.
	''' </summary>
	Public Overridable Property PosVentaQuejasAtendidasSolucionadas As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PosVentaQuejasAtendidasSolucionadas)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PosVentaQuejasAtendidasSolucionadas, Value)
		End Set
	End Property

	''' <summary>
	''' This count is stored separately from PosVentaQuejasAtendidasSolucionadas. The two counts are
	''' never summed or compared in this class, and each reaches the procedures through its own
	''' parameter.
	''' </summary>
	Public Overridable Property PosVentaQuejasNoSolucionadasContestadas As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PosVentaQuejasNoSolucionadasContestadas)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PosVentaQuejasNoSolucionadasContestadas, Value)
		End Set
	End Property

	''' <summary>
	''' PosVentaDemeritosTotales is stored, not derived. A caller that changes the complaint
	''' counts must set this total itself, or the saved row keeps the old figure.
	''' </summary>
	Public Overridable Property PosVentaDemeritosTotales As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PosVentaDemeritosTotales)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PosVentaDemeritosTotales, Value)
		End Set
	End Property

	''' <summary>
	''' PosVentaPuntajeObtenido is stored as given; this class does not relate it to the
	''' assigned score or the demerits.
	''' </summary>
	Public Overridable Property PosVentaPuntajeObtenido As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PosVentaPuntajeObtenido)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PosVentaPuntajeObtenido, Value)
		End Set
	End Property

	''' <summary>
	''' On-time delivery group. It follows the same pattern as the after-sales group: assigned
	''' score, counts, total demerits and obtained score, all independent columns.
	''' </summary>
	Public Overridable Property CumplimientoPrestadosPeriodo As Decimal
		Get
			' Period column of the Cumplimiento group, written to @CumplimientoPrestadosPeriodo.
			' It has no link to ServicioPrestadosPeriodo or to the period columns of the other
			' groups.
			Return MyBase.GetDecimal(ColumnNames.CumplimientoPrestadosPeriodo)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CumplimientoPrestadosPeriodo, Value)
		End Set
	End Property

	''' <summary>
	''' This name is the column key in ColumnNames, the @ parameter name in Parameters and the
	''' constant in PropertyNames. A rename has to touch all three, plus the database column and the
	''' procedures, in one change.
	''' </summary>
	Public Overridable Property CumpliientoPuntateAsignado As Decimal
		Get
			' Reads through ColumnNames.CumpliientoPuntateAsignado. The getter, setter, s_
			' accessor and command binding all depend on that one constant.
			Return MyBase.GetDecimal(ColumnNames.CumpliientoPuntateAsignado)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CumpliientoPuntateAsignado, Value)
		End Set
	End Property

	''' <summary>
	''' A Decimal count like the others. It is stored as given and not checked against
	''' CumplimientoPrestadosPeriodo or CumplimientoEnviosRetrasados.
	''' </summary>
	Public Overridable Property CumplimientoEnviosEntregadosTiempo As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CumplimientoEnviosEntregadosTiempo)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CumplimientoEnviosEntregadosTiempo, Value)
		End Set
	End Property

	''' <summary>
	''' Independent of CumplimientoEnviosEntregadosTiempo and of the group total. Each of the three
	''' is sent through its own @ parameter and set only by its own setter.
	''' </summary>
	Public Overridable Property CumplimientoEnviosRetrasados As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CumplimientoEnviosRetrasados)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CumplimientoEnviosRetrasados, Value)
		End Set
	End Property

	''' <summary>
	''' CumplimientoDemeritosTotales is not recomputed from the delivered and delayed counts;
	''' the caller keeps it in step.
	''' </summary>
	Public Overridable Property CumplimientoDemeritosTotales As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CumplimientoDemeritosTotales)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CumplimientoDemeritosTotales, Value)
		End Set
	End Property

	''' <summary>
	''' Obtained score for the Cumplimiento group, stored as assigned. PuntajeTotalObtenido does not
	''' pick it up on its own.
	''' </summary>
	Public Overridable Property CumplimientoPuntajeObtenido As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CumplimientoPuntajeObtenido)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CumplimientoPuntajeObtenido, Value)
		End Set
	End Property

	''' <summary>
	''' Price group. Unlike the other groups, its assigned score comes before its period column.
	''' Order here has no effect on saving, because stored procedure parameters bind by name.
	''' </summary>
	Public Overridable Property PrecioPuntajeAsignado As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PrecioPuntajeAsignado)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PrecioPuntajeAsignado, Value)
		End Set
	End Property

	''' <summary>
	''' Sent to insert and update like the other Decimal columns. It can be used as a filter through
	''' Where.PrecioPrestadosPeriodo or as an aggregate through Aggregate.PrecioPrestadosPeriodo.
	''' </summary>
	Public Overridable Property PrecioPrestadosPeriodo As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PrecioPrestadosPeriodo)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PrecioPrestadosPeriodo, Value)
		End Set
	End Property

	''' <summary>
	''' Each price band is its own column. Nothing in this class adds the bands up into
	''' PrecioDemeritosTotales or checks them against PrecioPrestadosPeriodo.
	''' </summary>
	Public Overridable Property PrecioOrdenesIgualoMasBajoCompetencia As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PrecioOrdenesIgualoMasBajoCompetencia)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PrecioOrdenesIgualoMasBajoCompetencia, Value)
		End Set
	End Property

	''' <summary>
	''' One of the band columns after PrecioOrdenesIgualoMasBajoCompetencia. Its name is repeated
	''' verbatim in ColumnNames, Parameters, PropertyNames and StringPropertyNames, and the digits
	''' in it are part of every copy.
	''' </summary>
	Public Overridable Property PrecioOrdenes1a5MasAltoCompetencia As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PrecioOrdenes1a5MasAltoCompetencia)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PrecioOrdenes1a5MasAltoCompetencia, Value)
		End Set
	End Property

	''' <summary>
	''' Assigning 0 and storing NULL are different here. 0 goes through SetDecimal as a value, while
	''' NULL comes only from assigning "" or Nothing to s_PrecioOrdenes6a10MasAltoCompetencia.
	''' </summary>
	Public Overridable Property PrecioOrdenes6a10MasAltoCompetencia As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PrecioOrdenes6a10MasAltoCompetencia)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PrecioOrdenes6a10MasAltoCompetencia, Value)
		End Set
	End Property

	Public Overridable Property PrecioOrdenes11a20MasAltoCompetencia As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PrecioOrdenes11a20MasAltoCompetencia)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PrecioOrdenes11a20MasAltoCompetencia, Value)
		End Set
	End Property

	''' <summary>
	''' Same pattern as the neighbouring bands: read and written by name through
	''' ColumnNames.PrecioOrdenes21a50MasAltoCompetencia, and sent through its own Decimal
	''' parameter.
	''' </summary>
	Public Overridable Property PrecioOrdenes21a50MasAltoCompetencia As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PrecioOrdenes21a50MasAltoCompetencia)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PrecioOrdenes21a50MasAltoCompetencia, Value)
		End Set
	End Property

	''' <summary>
	''' Last of the band columns in this class, handled exactly like the others.
	''' </summary>
	Public Overridable Property PrecioOrdenes50MasAltoCompetencia As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PrecioOrdenes50MasAltoCompetencia)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PrecioOrdenes50MasAltoCompetencia, Value)
		End Set
	End Property

	''' <summary>
	''' PrecioDemeritosTotales holds whatever the caller assigns; it is not derived from the
	''' band columns here.
	''' </summary>
	Public Overridable Property PrecioDemeritosTotales As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PrecioDemeritosTotales)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PrecioDemeritosTotales, Value)
		End Set
	End Property

	''' <summary>
	''' Obtained score of the Precio group. Like the other obtained scores, it is not recomputed
	''' from PrecioPuntajeAsignado or PrecioDemeritosTotales.
	''' </summary>
	Public Overridable Property PrecioPuntajeObtenido As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PrecioPuntajeObtenido)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PrecioPuntajeObtenido, Value)
		End Set
	End Property

	''' <summary>
	''' Payment-terms group. Each order count by payment term is an independent column, and the
	''' group total and obtained score are stored, not derived.
	''' </summary>
	Public Overridable Property CondicionesPagoPrestadosPeriodo As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CondicionesPagoPrestadosPeriodo)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CondicionesPagoPrestadosPeriodo, Value)
		End Set
	End Property

	Public Overridable Property CondicionesPagoPuntajeAsignado As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CondicionesPagoPuntajeAsignado)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CondicionesPagoPuntajeAsignado, Value)
		End Set
	End Property

	''' <summary>
	''' Each CondicionesPago count, starting with this one, goes through GetDecimal and SetDecimal
	''' by its ColumnNames constant. A fractional count such as 1.5 is kept as given.
	''' </summary>
	Public Overridable Property CondicionesPagoOrdenesPagoa30dDiasoMas As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CondicionesPagoOrdenesPagoa30dDiasoMas)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CondicionesPagoOrdenesPagoa30dDiasoMas, Value)
		End Set
	End Property

	Public Overridable Property CondicionesPagoOrdenesExigiendoPagoaMenos30Dias As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias, Value)
		End Set
	End Property

	''' <summary>
	''' The longest identifier in the class. It is repeated character for character across
	''' ColumnNames, Parameters, PropertyNames, StringPropertyNames and both clause classes, and
	''' each copy is used on its own path.
	''' </summary>
	Public Overridable Property CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia, Value)
		End Set
	End Property

	''' <summary>
	''' The last CondicionesPago count column, stored with no relation to the three counts before
	''' it.
	''' </summary>
	Public Overridable Property CondicionesPagoOrdenesExigiendoPagoContado As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CondicionesPagoOrdenesExigiendoPagoContado)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CondicionesPagoOrdenesExigiendoPagoContado, Value)
		End Set
	End Property

	''' <summary>
	''' CondicionesPagoDemeritosTotales is stored as given; it is not summed from the
	''' payment-term counts in this class.
	''' </summary>
	Public Overridable Property CondicionesPagoDemeritosTotales As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CondicionesPagoDemeritosTotales)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CondicionesPagoDemeritosTotales, Value)
		End Set
	End Property

	''' <summary>
	''' Obtained score for CondicionesPago, stored as given and not added into PuntajeTotalObtenido
	''' by this class.
	''' </summary>
	Public Overridable Property CondicionesPagoPuntajeObtenido As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.CondicionesPagoPuntajeObtenido)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.CondicionesPagoPuntajeObtenido, Value)
		End Set
	End Property

	''' <summary>
	''' PuntajeTotalAsignado and PuntajeTotalObtenido are stored columns. They are not the sum
	''' of the group scores unless the caller makes them so before saving.
	''' </summary>
	Public Overridable Property PuntajeTotalAsignado As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PuntajeTotalAsignado)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PuntajeTotalAsignado, Value)
		End Set
	End Property

	Public Overridable Property PuntajeTotalObtenido As Decimal
		Get
			Return MyBase.GetDecimal(ColumnNames.PuntajeTotalObtenido)
		End Get
		Set(ByVal Value As Decimal)
			MyBase.SetDecimal(ColumnNames.PuntajeTotalObtenido, Value)
		End Set
	End Property

	''' <summary>
	''' Realizo, Reviso, Aprobo and Coordinador are sent as VarChar with size 20, like Empresa.
	''' A longer value is cut to its first 20 characters when saved.
	''' </summary>
	Public Overridable Property Realizo As String
		Get
			Return MyBase.GetString(ColumnNames.Realizo)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Realizo, Value)
		End Set
	End Property

	''' <summary>
	''' Reviso follows Realizo: a VarChar 20 parameter, plain GetString and SetString, and s_Reviso
	''' for text that turns NULL into an empty string.
	''' </summary>
	Public Overridable Property Reviso As String
		Get
			Return MyBase.GetString(ColumnNames.Reviso)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Reviso, Value)
		End Set
	End Property

	''' <summary>
	''' Aprobo is stored separately from Reviso and Realizo. Nothing here requires one of them to be
	''' filled before another.
	''' </summary>
	Public Overridable Property Aprobo As String
		Get
			Return MyBase.GetString(ColumnNames.Aprobo)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Aprobo, Value)
		End Set
	End Property

	''' <summary>
	''' Last column in every list of this class. A column added after it also needs entries in
	''' PropertyNames, StringPropertyNames, both name maps, and the Where and Aggregate clauses.
	''' </summary>
	Public Overridable Property Coordinador As String
		Get
			Return MyBase.GetString(ColumnNames.Coordinador)
		End Get
		Set(ByVal Value As String)
			MyBase.SetString(ColumnNames.Coordinador, Value)
		End Set
	End Property

#End Region

#Region "String Properties"

	''' <summary>
	''' String accessors. The getter turns NULL into an empty string. The setter stores NULL for
	''' an empty string; anything else is converted by the base's SetIntegerAsString and then
	''' stored through the Overridable Consecutivo setter, so an override of that setter also
	''' runs here.
	''' </summary>
	Public Overridable Property s_Consecutivo As String
		Get
			' IsColumnNull is checked first, so the conversion below only ever sees a non-NULL
			' value. A NULL key therefore reads as an empty string rather than as any number.
			If MyBase.IsColumnNull(ColumnNames.Consecutivo) Then
				Return String.Empty
			Else
				Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
			End If
		End Get
		Set(ByVal Value As String)
			' VB string equality treats Nothing as equal to String.Empty, so assigning Nothing
			' also sets the column to NULL.
			If String.Empty = Value Then
				' Setting the key column to NULL changes only the row in memory. An insert still
				' takes its key from the procedure, while update and delete would send a NULL
				' @Consecutivo.
				MyBase.SetColumnNull(ColumnNames.Consecutivo)
			Else
				Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Date text is formatted by GetDateTimeAsString and parsed by SetDateTimeAsString. Both
	''' directions use whatever format those base methods apply, so text written and read back
	''' may not match character for character.
	''' </summary>
	Public Overridable Property s_Fecha As String
		Get
			' Same two-branch shape as s_Consecutivo: a NULL Fecha returns an empty string before
			' any date formatting is attempted.
			If MyBase.IsColumnNull(ColumnNames.Fecha) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Fecha)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				' Fecha becomes NULL in the row, and the insert and update commands then send a
				' database NULL for @Fecha rather than any date.
				MyBase.SetColumnNull(ColumnNames.Fecha)
			Else
				' SetDateTimeAsString parses the text, and the result is then written through the
				' Overridable Fecha setter, so a derived Fecha setter also sees every date
				' assigned as text.
				Me.Fecha = MyBase.SetDateTimeAsString(ColumnNames.Fecha, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Because an empty string means NULL here, an empty Empresa cannot be stored through
	''' s_Empresa. Assigning "" saves NULL, and a NULL read back through s_Empresa shows "".
	''' </summary>
	Public Overridable Property s_Empresa As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Empresa) Then
				Return String.Empty
			Else
				' GetStringAsString is used even though the column already holds a string, which
				' keeps this getter in the same shape as the other s_ getters.
				Return MyBase.GetStringAsString(ColumnNames.Empresa)
			End If
		End Get
		Set(ByVal Value As String)
			' Only the exact empty string or Nothing sets NULL. A string of spaces is passed
			' on as a value.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Empresa)
			Else
				Me.Empresa = MyBase.SetStringAsString(ColumnNames.Empresa, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Desde As String
		Get
			' A NULL Desde reads as an empty string, the same as a NULL Fecha or Hasta. Only a
			' non-NULL value reaches GetDateTimeAsString.
			If MyBase.IsColumnNull(ColumnNames.Desde) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Desde)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				' Assigning Nothing takes this branch as well, so code that passes Nothing clears
				' Desde to NULL instead of raising an error here.
				MyBase.SetColumnNull(ColumnNames.Desde)
			Else
				' SetDateTimeAsString converts the text, and the result then goes through the
				' Overridable Desde setter.
				Me.Desde = MyBase.SetDateTimeAsString(ColumnNames.Desde, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Hasta As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Hasta) Then
				Return String.Empty
			Else
				Return MyBase.GetDateTimeAsString(ColumnNames.Hasta)
			End If
		End Get
		Set(ByVal Value As String)
			' Only an exact empty string or Nothing clears Hasta. A string of spaces goes to
			' SetDateTimeAsString, and how that method handles it decides the outcome.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Hasta)
			Else
				Me.Hasta = MyBase.SetDateTimeAsString(ColumnNames.Hasta, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Decimal string accessors follow the same rule: NULL reads as "", and "" or Nothing
	''' writes NULL. Other text goes through SetDecimalAsString and then the Overridable typed
	''' setter.
	''' </summary>
	Public Overridable Property s_ServicioPrestadosPeriodo As String
		Get
			' Because the NULL test runs first, an empty string on read always means NULL and
			' never zero. A stored 0 reads back through GetDecimalAsString instead.
			If MyBase.IsColumnNull(ColumnNames.ServicioPrestadosPeriodo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.ServicioPrestadosPeriodo)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				' After this, ServicioPrestadosPeriodo is NULL in the row, and the insert or
				' update command sends NULL for @ServicioPrestadosPeriodo.
				MyBase.SetColumnNull(ColumnNames.ServicioPrestadosPeriodo)
			Else
				Me.ServicioPrestadosPeriodo = MyBase.SetDecimalAsString(ColumnNames.ServicioPrestadosPeriodo, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PosVentaPuntajeAsignado As String
		Get
			' Example: with PosVentaPuntajeAsignado stored as 10, this returns
			' GetDecimalAsString's text for 10. With the column NULL, it returns an empty string
			' without calling the base formatter.
			If MyBase.IsColumnNull(ColumnNames.PosVentaPuntajeAsignado) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PosVentaPuntajeAsignado)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				' Clearing the assigned score to NULL does not touch PosVentaPuntajeObtenido,
				' PosVentaDemeritosTotales or any overall total.
				MyBase.SetColumnNull(ColumnNames.PosVentaPuntajeAsignado)
			Else
				Me.PosVentaPuntajeAsignado = MyBase.SetDecimalAsString(ColumnNames.PosVentaPuntajeAsignado, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PosVentaQuejasAtendidasSolucionadas As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PosVentaQuejasAtendidasSolucionadas) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PosVentaQuejasAtendidasSolucionadas)
			End If
		End Get
		Set(ByVal Value As String)
			' Text such as "3" is converted by SetDecimalAsString and written through the typed
			' setter. An empty string clears the count to NULL instead of making it 0.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PosVentaQuejasAtendidasSolucionadas)
			Else
				Me.PosVentaQuejasAtendidasSolucionadas = MyBase.SetDecimalAsString(ColumnNames.PosVentaQuejasAtendidasSolucionadas, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PosVentaQuejasNoSolucionadasContestadas As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PosVentaQuejasNoSolucionadasContestadas) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PosVentaQuejasNoSolucionadasContestadas)
			End If
		End Get
		Set(ByVal Value As String)
			' Same rule as the other counts: empty input saves NULL, not 0, and any other text is
			' handed to SetDecimalAsString for conversion.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PosVentaQuejasNoSolucionadasContestadas)
			Else
				Me.PosVentaQuejasNoSolucionadasContestadas = MyBase.SetDecimalAsString(ColumnNames.PosVentaQuejasNoSolucionadasContestadas, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PosVentaDemeritosTotales As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PosVentaDemeritosTotales) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PosVentaDemeritosTotales)
			End If
		End Get
		Set(ByVal Value As String)
			' Clearing the total to NULL is independent of the two complaint counts, which keep
			' their values.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PosVentaDemeritosTotales)
			Else
				Me.PosVentaDemeritosTotales = MyBase.SetDecimalAsString(ColumnNames.PosVentaDemeritosTotales, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PosVentaPuntajeObtenido As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PosVentaPuntajeObtenido) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PosVentaPuntajeObtenido)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PosVentaPuntajeObtenido)
			Else
				Me.PosVentaPuntajeObtenido = MyBase.SetDecimalAsString(ColumnNames.PosVentaPuntajeObtenido, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CumplimientoPrestadosPeriodo As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CumplimientoPrestadosPeriodo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CumplimientoPrestadosPeriodo)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CumplimientoPrestadosPeriodo)
			Else
				Me.CumplimientoPrestadosPeriodo = MyBase.SetDecimalAsString(ColumnNames.CumplimientoPrestadosPeriodo, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' The odd spelling carries through to the s_ name and to
	''' StringPropertyNames.CumpliientoPuntateAsignado; both must stay in step with the typed
	''' property.
	''' </summary>
	Public Overridable Property s_CumpliientoPuntateAsignado As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CumpliientoPuntateAsignado) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CumpliientoPuntateAsignado)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CumpliientoPuntateAsignado)
			Else
				Me.CumpliientoPuntateAsignado = MyBase.SetDecimalAsString(ColumnNames.CumpliientoPuntateAsignado, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CumplimientoEnviosEntregadosTiempo As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CumplimientoEnviosEntregadosTiempo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CumplimientoEnviosEntregadosTiempo)
			End If
		End Get
		Set(ByVal Value As String)
			' For a count entered as text, an empty string is the only way to NULL through this
			' accessor. Any non-empty text goes to SetDecimalAsString.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CumplimientoEnviosEntregadosTiempo)
			Else
				Me.CumplimientoEnviosEntregadosTiempo = MyBase.SetDecimalAsString(ColumnNames.CumplimientoEnviosEntregadosTiempo, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CumplimientoEnviosRetrasados As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CumplimientoEnviosRetrasados) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CumplimientoEnviosRetrasados)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CumplimientoEnviosRetrasados)
			Else
				Me.CumplimientoEnviosRetrasados = MyBase.SetDecimalAsString(ColumnNames.CumplimientoEnviosRetrasados, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CumplimientoDemeritosTotales As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CumplimientoDemeritosTotales) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CumplimientoDemeritosTotales)
			End If
		End Get
		Set(ByVal Value As String)
			' Clearing CumplimientoDemeritosTotales leaves CumplimientoEnviosEntregadosTiempo and
			' CumplimientoEnviosRetrasados as they were.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CumplimientoDemeritosTotales)
			Else
				Me.CumplimientoDemeritosTotales = MyBase.SetDecimalAsString(ColumnNames.CumplimientoDemeritosTotales, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CumplimientoPuntajeObtenido As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CumplimientoPuntajeObtenido) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CumplimientoPuntajeObtenido)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CumplimientoPuntajeObtenido)
			Else
				Me.CumplimientoPuntajeObtenido = MyBase.SetDecimalAsString(ColumnNames.CumplimientoPuntajeObtenido, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PrecioPuntajeAsignado As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PrecioPuntajeAsignado) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PrecioPuntajeAsignado)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PrecioPuntajeAsignado)
			Else
				Me.PrecioPuntajeAsignado = MyBase.SetDecimalAsString(ColumnNames.PrecioPuntajeAsignado, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PrecioPrestadosPeriodo As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PrecioPrestadosPeriodo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PrecioPrestadosPeriodo)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PrecioPrestadosPeriodo)
			Else
				Me.PrecioPrestadosPeriodo = MyBase.SetDecimalAsString(ColumnNames.PrecioPrestadosPeriodo, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PrecioOrdenesIgualoMasBajoCompetencia As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PrecioOrdenesIgualoMasBajoCompetencia) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PrecioOrdenesIgualoMasBajoCompetencia)
			End If
		End Get
		Set(ByVal Value As String)
			' Each band's s_ setter clears only its own column. Clearing every band takes one
			' empty-string assignment per band property.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PrecioOrdenesIgualoMasBajoCompetencia)
			Else
				Me.PrecioOrdenesIgualoMasBajoCompetencia = MyBase.SetDecimalAsString(ColumnNames.PrecioOrdenesIgualoMasBajoCompetencia, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PrecioOrdenes1a5MasAltoCompetencia As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PrecioOrdenes1a5MasAltoCompetencia) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PrecioOrdenes1a5MasAltoCompetencia)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PrecioOrdenes1a5MasAltoCompetencia)
			Else
				Me.PrecioOrdenes1a5MasAltoCompetencia = MyBase.SetDecimalAsString(ColumnNames.PrecioOrdenes1a5MasAltoCompetencia, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PrecioOrdenes6a10MasAltoCompetencia As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PrecioOrdenes6a10MasAltoCompetencia) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PrecioOrdenes6a10MasAltoCompetencia)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PrecioOrdenes6a10MasAltoCompetencia)
			Else
				Me.PrecioOrdenes6a10MasAltoCompetencia = MyBase.SetDecimalAsString(ColumnNames.PrecioOrdenes6a10MasAltoCompetencia, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PrecioOrdenes11a20MasAltoCompetencia As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PrecioOrdenes11a20MasAltoCompetencia) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PrecioOrdenes11a20MasAltoCompetencia)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PrecioOrdenes11a20MasAltoCompetencia)
			Else
				Me.PrecioOrdenes11a20MasAltoCompetencia = MyBase.SetDecimalAsString(ColumnNames.PrecioOrdenes11a20MasAltoCompetencia, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PrecioOrdenes21a50MasAltoCompetencia As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PrecioOrdenes21a50MasAltoCompetencia) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PrecioOrdenes21a50MasAltoCompetencia)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PrecioOrdenes21a50MasAltoCompetencia)
			Else
				Me.PrecioOrdenes21a50MasAltoCompetencia = MyBase.SetDecimalAsString(ColumnNames.PrecioOrdenes21a50MasAltoCompetencia, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PrecioOrdenes50MasAltoCompetencia As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PrecioOrdenes50MasAltoCompetencia) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PrecioOrdenes50MasAltoCompetencia)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PrecioOrdenes50MasAltoCompetencia)
			Else
				Me.PrecioOrdenes50MasAltoCompetencia = MyBase.SetDecimalAsString(ColumnNames.PrecioOrdenes50MasAltoCompetencia, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PrecioDemeritosTotales As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PrecioDemeritosTotales) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PrecioDemeritosTotales)
			End If
		End Get
		Set(ByVal Value As String)
			' Clearing PrecioDemeritosTotales here does not clear the bands or
			' PrecioPuntajeObtenido.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PrecioDemeritosTotales)
			Else
				Me.PrecioDemeritosTotales = MyBase.SetDecimalAsString(ColumnNames.PrecioDemeritosTotales, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PrecioPuntajeObtenido As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PrecioPuntajeObtenido) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PrecioPuntajeObtenido)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PrecioPuntajeObtenido)
			Else
				Me.PrecioPuntajeObtenido = MyBase.SetDecimalAsString(ColumnNames.PrecioPuntajeObtenido, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CondicionesPagoPrestadosPeriodo As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CondicionesPagoPrestadosPeriodo) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CondicionesPagoPrestadosPeriodo)
			End If
		End Get
		Set(ByVal Value As String)
			' An empty string becomes NULL for this period column alone. The other CondicionesPago
			' columns are untouched.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CondicionesPagoPrestadosPeriodo)
			Else
				Me.CondicionesPagoPrestadosPeriodo = MyBase.SetDecimalAsString(ColumnNames.CondicionesPagoPrestadosPeriodo, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CondicionesPagoPuntajeAsignado As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CondicionesPagoPuntajeAsignado) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CondicionesPagoPuntajeAsignado)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CondicionesPagoPuntajeAsignado)
			Else
				Me.CondicionesPagoPuntajeAsignado = MyBase.SetDecimalAsString(ColumnNames.CondicionesPagoPuntajeAsignado, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CondicionesPagoOrdenesPagoa30dDiasoMas As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CondicionesPagoOrdenesPagoa30dDiasoMas) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CondicionesPagoOrdenesPagoa30dDiasoMas)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CondicionesPagoOrdenesPagoa30dDiasoMas)
			Else
				Me.CondicionesPagoOrdenesPagoa30dDiasoMas = MyBase.SetDecimalAsString(ColumnNames.CondicionesPagoOrdenesPagoa30dDiasoMas, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CondicionesPagoOrdenesExigiendoPagoaMenos30Dias As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias)
			Else
				Me.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias = MyBase.SetDecimalAsString(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia)
			Else
				Me.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia = MyBase.SetDecimalAsString(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CondicionesPagoOrdenesExigiendoPagoContado As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CondicionesPagoOrdenesExigiendoPagoContado) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CondicionesPagoOrdenesExigiendoPagoContado)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CondicionesPagoOrdenesExigiendoPagoContado)
			Else
				Me.CondicionesPagoOrdenesExigiendoPagoContado = MyBase.SetDecimalAsString(ColumnNames.CondicionesPagoOrdenesExigiendoPagoContado, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CondicionesPagoDemeritosTotales As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CondicionesPagoDemeritosTotales) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CondicionesPagoDemeritosTotales)
			End If
		End Get
		Set(ByVal Value As String)
			' Clearing the group total to NULL leaves the four CondicionesPago count columns
			' unchanged.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CondicionesPagoDemeritosTotales)
			Else
				Me.CondicionesPagoDemeritosTotales = MyBase.SetDecimalAsString(ColumnNames.CondicionesPagoDemeritosTotales, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_CondicionesPagoPuntajeObtenido As String
		Get
			If MyBase.IsColumnNull(ColumnNames.CondicionesPagoPuntajeObtenido) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.CondicionesPagoPuntajeObtenido)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.CondicionesPagoPuntajeObtenido)
			Else
				Me.CondicionesPagoPuntajeObtenido = MyBase.SetDecimalAsString(ColumnNames.CondicionesPagoPuntajeObtenido, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Total columns take the same null rule: "" clears the stored total to NULL rather than
	''' setting it to zero.
	''' </summary>
	Public Overridable Property s_PuntajeTotalAsignado As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PuntajeTotalAsignado) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PuntajeTotalAsignado)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PuntajeTotalAsignado)
			Else
				Me.PuntajeTotalAsignado = MyBase.SetDecimalAsString(ColumnNames.PuntajeTotalAsignado, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_PuntajeTotalObtenido As String
		Get
			If MyBase.IsColumnNull(ColumnNames.PuntajeTotalObtenido) Then
				Return String.Empty
			Else
				Return MyBase.GetDecimalAsString(ColumnNames.PuntajeTotalObtenido)
			End If
		End Get
		Set(ByVal Value As String)
			' PuntajeTotalObtenido follows the same rule. A NULL here is sent to the update
			' procedure as a NULL @PuntajeTotalObtenido.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.PuntajeTotalObtenido)
			Else
				Me.PuntajeTotalObtenido = MyBase.SetDecimalAsString(ColumnNames.PuntajeTotalObtenido, Value)
			End If
		End Set
	End Property

	''' <summary>
	''' Like s_Empresa, assigning "" to s_Realizo stores NULL, so an empty name and a missing
	''' name look the same when read back.
	''' </summary>
	Public Overridable Property s_Realizo As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Realizo) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Realizo)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Realizo)
			Else
				' Non-empty text goes through SetStringAsString and then Me.Realizo. Neither step
				' in this class applies the 20-character limit, which belongs to the @Realizo
				' parameter.
				Me.Realizo = MyBase.SetStringAsString(ColumnNames.Realizo, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Reviso As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Reviso) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Reviso)
			End If
		End Get
		Set(ByVal Value As String)
			' Assigning an empty string to s_Reviso clears Reviso to NULL, so an empty string
			' cannot be stored in Reviso through this accessor.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Reviso)
			Else
				Me.Reviso = MyBase.SetStringAsString(ColumnNames.Reviso, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Aprobo As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Aprobo) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Aprobo)
			End If
		End Get
		Set(ByVal Value As String)
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Aprobo)
			Else
				Me.Aprobo = MyBase.SetStringAsString(ColumnNames.Aprobo, Value)
			End If
		End Set
	End Property

	Public Overridable Property s_Coordinador As String
		Get
			If MyBase.IsColumnNull(ColumnNames.Coordinador) Then
				Return String.Empty
			Else
				Return MyBase.GetStringAsString(ColumnNames.Coordinador)
			End If
		End Get
		Set(ByVal Value As String)
			' Last s_ accessor. As with the other string columns, an empty string and Nothing both
			' store NULL.
			If String.Empty = Value Then
				MyBase.SetColumnNull(ColumnNames.Coordinador)
			Else
				Me.Coordinador = MyBase.SetStringAsString(ColumnNames.Coordinador, Value)
			End If
		End Set
	End Property

#End Region

#Region "Where Clause"
	''' <summary>
	''' Builds a filter on the owning entity's Query. Each column property creates its
	''' WhereParameter on first read and returns that same object until WhereClauseReset, so
	''' setting a value on it twice replaces the first value. To put two conditions on one
	''' column, take a second parameter from TearOff.
	''' </summary>
	Public Class WhereClause

#Region "TearOff's"
		''' <summary>
		''' Every property read creates a new WhereParameter and adds it to the query on the
		''' read itself. Reading TearOff.Fecha twice adds two conditions on Fecha, while reading
		''' Where.Fecha twice adds one.
		''' </summary>
		Public class TearOffWhereParameter

			''' <summary>
			''' Keeps the clause only to reach its entity's Query. The clause creates one
			''' instance of this class and reuses it.
			''' </summary>
			Public Sub New(ByVal clause As WhereClause)
				' The clause reference is set once here and never replaced, so every parameter
				' this object creates goes to that one entity's Query.
				Me._clause = clause
			End Sub
	
			''' <summary>
			''' Reading this property changes the query: each read adds one more parameter on
			''' Consecutivo, even when the read is only for inspection.
			''' </summary>
			Public ReadOnly Property Consecutivo() As WhereParameter
				Get
					' Column name and parameter definition come from ColumnNames and
					' Parameters, so the filter names the same column and SQL type used for
					' saving.
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
					' The parameter joins the query here, before the caller sets its value or
					' operator on the returned object.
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

			''' <summary>
			''' Filters on Empresa use the VarChar size 20 definition from Parameters.Empresa, the
			''' same one used when saving.
			''' </summary>
			Public ReadOnly Property Empresa() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Empresa, Parameters.Empresa)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Builds a new WhereParameter on every read, unlike Where.Desde, which builds one only
			''' while its cache field is Nothing.
			''' </summary>
			Public ReadOnly Property Desde() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Desde, Parameters.Desde)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Hasta filters built here join the same where list as Desde filters, so both columns
			''' can constrain one query.
			''' </summary>
			Public ReadOnly Property Hasta() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Hasta, Parameters.Hasta)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' ServicioPrestadosPeriodo filters carry the Decimal definition from Parameters, which
			''' sets no precision or scale either.
			''' </summary>
			Public ReadOnly Property ServicioPrestadosPeriodo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.ServicioPrestadosPeriodo, Parameters.ServicioPrestadosPeriodo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Parameters returns a new SqlParameter for each WhereParameter. Changing one filter's
			''' SqlParameter settings therefore affects no other filter and no save command.
			''' </summary>
			Public ReadOnly Property PosVentaPuntajeAsignado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PosVentaPuntajeAsignado, Parameters.PosVentaPuntajeAsignado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PosVentaQuejasAtendidasSolucionadas() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PosVentaQuejasAtendidasSolucionadas, Parameters.PosVentaQuejasAtendidasSolucionadas)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PosVentaQuejasNoSolucionadasContestadas() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PosVentaQuejasNoSolucionadasContestadas, Parameters.PosVentaQuejasNoSolucionadasContestadas)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Filters on the stored PosVentaDemeritosTotales value. Since that total is not
			''' derived, the filter matches what callers saved, not a recomputed sum.
			''' </summary>
			Public ReadOnly Property PosVentaDemeritosTotales() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PosVentaDemeritosTotales, Parameters.PosVentaDemeritosTotales)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PosVentaPuntajeObtenido() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PosVentaPuntajeObtenido, Parameters.PosVentaPuntajeObtenido)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CumplimientoPrestadosPeriodo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CumplimientoPrestadosPeriodo, Parameters.CumplimientoPrestadosPeriodo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Built from ColumnNames.CumpliientoPuntateAsignado and
			''' Parameters.CumpliientoPuntateAsignado, so the filter uses the same column and
			''' parameter names as the save commands.
			''' </summary>
			Public ReadOnly Property CumpliientoPuntateAsignado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CumpliientoPuntateAsignado, Parameters.CumpliientoPuntateAsignado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CumplimientoEnviosEntregadosTiempo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CumplimientoEnviosEntregadosTiempo, Parameters.CumplimientoEnviosEntregadosTiempo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CumplimientoEnviosRetrasados() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CumplimientoEnviosRetrasados, Parameters.CumplimientoEnviosRetrasados)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Filtering on CumplimientoDemeritosTotales works on the stored figure as the caller
			''' set it.
			''' </summary>
			Public ReadOnly Property CumplimientoDemeritosTotales() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CumplimientoDemeritosTotales, Parameters.CumplimientoDemeritosTotales)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CumplimientoPuntajeObtenido() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CumplimientoPuntajeObtenido, Parameters.CumplimientoPuntajeObtenido)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioPuntajeAsignado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PrecioPuntajeAsignado, Parameters.PrecioPuntajeAsignado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioPrestadosPeriodo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PrecioPrestadosPeriodo, Parameters.PrecioPrestadosPeriodo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Band filters like this one can be read several times through TearOff, which puts
			''' more than one condition on the same band.
			''' </summary>
			Public ReadOnly Property PrecioOrdenesIgualoMasBajoCompetencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PrecioOrdenesIgualoMasBajoCompetencia, Parameters.PrecioOrdenesIgualoMasBajoCompetencia)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioOrdenes1a5MasAltoCompetencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PrecioOrdenes1a5MasAltoCompetencia, Parameters.PrecioOrdenes1a5MasAltoCompetencia)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioOrdenes6a10MasAltoCompetencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PrecioOrdenes6a10MasAltoCompetencia, Parameters.PrecioOrdenes6a10MasAltoCompetencia)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioOrdenes11a20MasAltoCompetencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PrecioOrdenes11a20MasAltoCompetencia, Parameters.PrecioOrdenes11a20MasAltoCompetencia)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioOrdenes21a50MasAltoCompetencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PrecioOrdenes21a50MasAltoCompetencia, Parameters.PrecioOrdenes21a50MasAltoCompetencia)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioOrdenes50MasAltoCompetencia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PrecioOrdenes50MasAltoCompetencia, Parameters.PrecioOrdenes50MasAltoCompetencia)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioDemeritosTotales() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PrecioDemeritosTotales, Parameters.PrecioDemeritosTotales)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioPuntajeObtenido() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PrecioPuntajeObtenido, Parameters.PrecioPuntajeObtenido)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoPrestadosPeriodo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CondicionesPagoPrestadosPeriodo, Parameters.CondicionesPagoPrestadosPeriodo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoPuntajeAsignado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CondicionesPagoPuntajeAsignado, Parameters.CondicionesPagoPuntajeAsignado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoOrdenesPagoa30dDiasoMas() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CondicionesPagoOrdenesPagoa30dDiasoMas, Parameters.CondicionesPagoOrdenesPagoa30dDiasoMas)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoaMenos30Dias() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias, Parameters.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' The WhereParameter gets this long column name from ColumnNames, so the filter and
			''' the saved column always use the same spelling.
			''' </summary>
			Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia, Parameters.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoContado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CondicionesPagoOrdenesExigiendoPagoContado, Parameters.CondicionesPagoOrdenesExigiendoPagoContado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoDemeritosTotales() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CondicionesPagoDemeritosTotales, Parameters.CondicionesPagoDemeritosTotales)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoPuntajeObtenido() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.CondicionesPagoPuntajeObtenido, Parameters.CondicionesPagoPuntajeObtenido)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Filters on the stored overall total. It holds what callers saved, so rows can match
			''' here even when their group scores add up to something else.
			''' </summary>
			Public ReadOnly Property PuntajeTotalAsignado() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PuntajeTotalAsignado, Parameters.PuntajeTotalAsignado)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PuntajeTotalObtenido() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.PuntajeTotalObtenido, Parameters.PuntajeTotalObtenido)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' String filters on Realizo, Reviso, Aprobo and Coordinador carry the same VarChar 20
			''' definitions as their save parameters.
			''' </summary>
			Public ReadOnly Property Realizo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Realizo, Parameters.Realizo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Reviso() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Reviso, Parameters.Reviso)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Aprobo() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Aprobo, Parameters.Aprobo)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Last tear-off property. A column added to the table needs its own property here, and
			''' another in the cached section below, before it can be filtered this way.
			''' </summary>
			Public ReadOnly Property Coordinador() As WhereParameter
				Get
					Dim where As WhereParameter = New WhereParameter(ColumnNames.Coordinador, Parameters.Coordinador)
					Me._clause._entity.Query.AddWhereParemeter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' The only state this object holds; it owns no parameters, since each one goes
			''' straight to the query.
			''' </summary>
			Private _clause as WhereClause
		End Class
#End Region	

		''' <summary>
		''' The first read goes through TearOff, which also adds the parameter to the query.
		''' Later reads return the cached one without adding it again.
		''' </summary>
		Public ReadOnly Property Consecutivo() As WhereParameter 
			Get
				' The Nothing test is the whole cache. The first read stores TearOff's new
				' parameter, which is already in the query, and later reads skip TearOff entirely.
				If _Consecutivo_W Is Nothing Then
					' Goes through the TearOff property, so the TearOff object itself is created
					' here if no earlier read has made it.
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property

		''' <summary>
		''' To filter Fecha between two values, use Where.Fecha for one bound and TearOff.Fecha
		''' for the other, because this property keeps returning the same parameter.
		''' </summary>
		Public ReadOnly Property Fecha() As WhereParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		''' <summary>
		''' Where.Empresa and TearOff.Empresa add to the same where list, so one condition from each
		''' can apply to Empresa in the same query.
		''' </summary>
		Public ReadOnly Property Empresa() As WhereParameter 
			Get
				If _Empresa_W Is Nothing Then
					_Empresa_W = TearOff.Empresa
				End If
				Return _Empresa_W
			End Get
		End Property

		''' <summary>
		''' A range on Desde needs one bound from Where.Desde and the other from TearOff.Desde;
		''' a second read here hands back the first parameter.
		''' </summary>
		Public ReadOnly Property Desde() As WhereParameter 
			Get
				If _Desde_W Is Nothing Then
					_Desde_W = TearOff.Desde
				End If
				Return _Desde_W
			End Get
		End Property

		''' <summary>
		''' The same holds for Hasta: one bound from here, the other from TearOff.Hasta.
		''' </summary>
		Public ReadOnly Property Hasta() As WhereParameter 
			Get
				If _Hasta_W Is Nothing Then
					_Hasta_W = TearOff.Hasta
				End If
				Return _Hasta_W
			End Get
		End Property

		''' <summary>
		''' Returns the same object while _ServicioPrestadosPeriodo_W holds it. Only
		''' WhereClauseReset, or the new clause that Where builds after FlushData, yields a fresh
		''' one.
		''' </summary>
		Public ReadOnly Property ServicioPrestadosPeriodo() As WhereParameter 
			Get
				If _ServicioPrestadosPeriodo_W Is Nothing Then
					_ServicioPrestadosPeriodo_W = TearOff.ServicioPrestadosPeriodo
				End If
				Return _ServicioPrestadosPeriodo_W
			End Get
		End Property

		Public ReadOnly Property PosVentaPuntajeAsignado() As WhereParameter 
			Get
				If _PosVentaPuntajeAsignado_W Is Nothing Then
					_PosVentaPuntajeAsignado_W = TearOff.PosVentaPuntajeAsignado
				End If
				Return _PosVentaPuntajeAsignado_W
			End Get
		End Property

		''' <summary>
		''' A second condition on this count, such as a lower and an upper bound, needs
		''' TearOff.PosVentaQuejasAtendidasSolucionadas for one of them, because this property keeps
		''' returning the first.
		''' </summary>
		Public ReadOnly Property PosVentaQuejasAtendidasSolucionadas() As WhereParameter 
			Get
				If _PosVentaQuejasAtendidasSolucionadas_W Is Nothing Then
					_PosVentaQuejasAtendidasSolucionadas_W = TearOff.PosVentaQuejasAtendidasSolucionadas
				End If
				Return _PosVentaQuejasAtendidasSolucionadas_W
			End Get
		End Property

		Public ReadOnly Property PosVentaQuejasNoSolucionadasContestadas() As WhereParameter 
			Get
				If _PosVentaQuejasNoSolucionadasContestadas_W Is Nothing Then
					_PosVentaQuejasNoSolucionadasContestadas_W = TearOff.PosVentaQuejasNoSolucionadasContestadas
				End If
				Return _PosVentaQuejasNoSolucionadasContestadas_W
			End Get
		End Property

		Public ReadOnly Property PosVentaDemeritosTotales() As WhereParameter 
			Get
				If _PosVentaDemeritosTotales_W Is Nothing Then
					_PosVentaDemeritosTotales_W = TearOff.PosVentaDemeritosTotales
				End If
				Return _PosVentaDemeritosTotales_W
			End Get
		End Property

		Public ReadOnly Property PosVentaPuntajeObtenido() As WhereParameter 
			Get
				If _PosVentaPuntajeObtenido_W Is Nothing Then
					_PosVentaPuntajeObtenido_W = TearOff.PosVentaPuntajeObtenido
				End If
				Return _PosVentaPuntajeObtenido_W
			End Get
		End Property

		''' <summary>
		''' The field tested here is the same _CumplimientoPrestadosPeriodo_W that WhereClauseReset
		''' clears, so after a reset the next read adds a new parameter.
		''' </summary>
		Public ReadOnly Property CumplimientoPrestadosPeriodo() As WhereParameter 
			Get
				If _CumplimientoPrestadosPeriodo_W Is Nothing Then
					_CumplimientoPrestadosPeriodo_W = TearOff.CumplimientoPrestadosPeriodo
				End If
				Return _CumplimientoPrestadosPeriodo_W
			End Get
		End Property

		''' <summary>
		''' Cached under the same odd spelling as the property; the field and property names
		''' must agree for the lazy pattern to work.
		''' </summary>
		Public ReadOnly Property CumpliientoPuntateAsignado() As WhereParameter 
			Get
				If _CumpliientoPuntateAsignado_W Is Nothing Then
					_CumpliientoPuntateAsignado_W = TearOff.CumpliientoPuntateAsignado
				End If
				Return _CumpliientoPuntateAsignado_W
			End Get
		End Property

		Public ReadOnly Property CumplimientoEnviosEntregadosTiempo() As WhereParameter 
			Get
				If _CumplimientoEnviosEntregadosTiempo_W Is Nothing Then
					_CumplimientoEnviosEntregadosTiempo_W = TearOff.CumplimientoEnviosEntregadosTiempo
				End If
				Return _CumplimientoEnviosEntregadosTiempo_W
			End Get
		End Property

		''' <summary>
		''' After WhereClauseReset, this read adds a new parameter on CumplimientoEnviosRetrasados.
		''' One obtained before the reset is no longer in the query and is no longer returned here.
		''' </summary>
		Public ReadOnly Property CumplimientoEnviosRetrasados() As WhereParameter 
			Get
				If _CumplimientoEnviosRetrasados_W Is Nothing Then
					_CumplimientoEnviosRetrasados_W = TearOff.CumplimientoEnviosRetrasados
				End If
				Return _CumplimientoEnviosRetrasados_W
			End Get
		End Property

		Public ReadOnly Property CumplimientoDemeritosTotales() As WhereParameter 
			Get
				If _CumplimientoDemeritosTotales_W Is Nothing Then
					_CumplimientoDemeritosTotales_W = TearOff.CumplimientoDemeritosTotales
				End If
				Return _CumplimientoDemeritosTotales_W
			End Get
		End Property

		Public ReadOnly Property CumplimientoPuntajeObtenido() As WhereParameter 
			Get
				If _CumplimientoPuntajeObtenido_W Is Nothing Then
					_CumplimientoPuntajeObtenido_W = TearOff.CumplimientoPuntajeObtenido
				End If
				Return _CumplimientoPuntajeObtenido_W
			End Get
		End Property

		Public ReadOnly Property PrecioPuntajeAsignado() As WhereParameter 
			Get
				If _PrecioPuntajeAsignado_W Is Nothing Then
					_PrecioPuntajeAsignado_W = TearOff.PrecioPuntajeAsignado
				End If
				Return _PrecioPuntajeAsignado_W
			End Get
		End Property

		Public ReadOnly Property PrecioPrestadosPeriodo() As WhereParameter 
			Get
				If _PrecioPrestadosPeriodo_W Is Nothing Then
					_PrecioPrestadosPeriodo_W = TearOff.PrecioPrestadosPeriodo
				End If
				Return _PrecioPrestadosPeriodo_W
			End Get
		End Property

		''' <summary>
		''' Each band column has its own cache field, so a cached condition on one band never blocks
		''' a cached condition on another.
		''' </summary>
		Public ReadOnly Property PrecioOrdenesIgualoMasBajoCompetencia() As WhereParameter 
			Get
				If _PrecioOrdenesIgualoMasBajoCompetencia_W Is Nothing Then
					_PrecioOrdenesIgualoMasBajoCompetencia_W = TearOff.PrecioOrdenesIgualoMasBajoCompetencia
				End If
				Return _PrecioOrdenesIgualoMasBajoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioOrdenes1a5MasAltoCompetencia() As WhereParameter 
			Get
				If _PrecioOrdenes1a5MasAltoCompetencia_W Is Nothing Then
					_PrecioOrdenes1a5MasAltoCompetencia_W = TearOff.PrecioOrdenes1a5MasAltoCompetencia
				End If
				Return _PrecioOrdenes1a5MasAltoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioOrdenes6a10MasAltoCompetencia() As WhereParameter 
			Get
				If _PrecioOrdenes6a10MasAltoCompetencia_W Is Nothing Then
					_PrecioOrdenes6a10MasAltoCompetencia_W = TearOff.PrecioOrdenes6a10MasAltoCompetencia
				End If
				Return _PrecioOrdenes6a10MasAltoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioOrdenes11a20MasAltoCompetencia() As WhereParameter 
			Get
				If _PrecioOrdenes11a20MasAltoCompetencia_W Is Nothing Then
					_PrecioOrdenes11a20MasAltoCompetencia_W = TearOff.PrecioOrdenes11a20MasAltoCompetencia
				End If
				Return _PrecioOrdenes11a20MasAltoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioOrdenes21a50MasAltoCompetencia() As WhereParameter 
			Get
				If _PrecioOrdenes21a50MasAltoCompetencia_W Is Nothing Then
					_PrecioOrdenes21a50MasAltoCompetencia_W = TearOff.PrecioOrdenes21a50MasAltoCompetencia
				End If
				Return _PrecioOrdenes21a50MasAltoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioOrdenes50MasAltoCompetencia() As WhereParameter 
			Get
				If _PrecioOrdenes50MasAltoCompetencia_W Is Nothing Then
					_PrecioOrdenes50MasAltoCompetencia_W = TearOff.PrecioOrdenes50MasAltoCompetencia
				End If
				Return _PrecioOrdenes50MasAltoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioDemeritosTotales() As WhereParameter 
			Get
				If _PrecioDemeritosTotales_W Is Nothing Then
					_PrecioDemeritosTotales_W = TearOff.PrecioDemeritosTotales
				End If
				Return _PrecioDemeritosTotales_W
			End Get
		End Property

		Public ReadOnly Property PrecioPuntajeObtenido() As WhereParameter 
			Get
				If _PrecioPuntajeObtenido_W Is Nothing Then
					_PrecioPuntajeObtenido_W = TearOff.PrecioPuntajeObtenido
				End If
				Return _PrecioPuntajeObtenido_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoPrestadosPeriodo() As WhereParameter 
			Get
				If _CondicionesPagoPrestadosPeriodo_W Is Nothing Then
					_CondicionesPagoPrestadosPeriodo_W = TearOff.CondicionesPagoPrestadosPeriodo
				End If
				Return _CondicionesPagoPrestadosPeriodo_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoPuntajeAsignado() As WhereParameter 
			Get
				If _CondicionesPagoPuntajeAsignado_W Is Nothing Then
					_CondicionesPagoPuntajeAsignado_W = TearOff.CondicionesPagoPuntajeAsignado
				End If
				Return _CondicionesPagoPuntajeAsignado_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoOrdenesPagoa30dDiasoMas() As WhereParameter 
			Get
				If _CondicionesPagoOrdenesPagoa30dDiasoMas_W Is Nothing Then
					_CondicionesPagoOrdenesPagoa30dDiasoMas_W = TearOff.CondicionesPagoOrdenesPagoa30dDiasoMas
				End If
				Return _CondicionesPagoOrdenesPagoa30dDiasoMas_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoaMenos30Dias() As WhereParameter 
			Get
				If _CondicionesPagoOrdenesExigiendoPagoaMenos30Dias_W Is Nothing Then
					_CondicionesPagoOrdenesExigiendoPagoaMenos30Dias_W = TearOff.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias
				End If
				Return _CondicionesPagoOrdenesExigiendoPagoaMenos30Dias_W
			End Get
		End Property

		''' <summary>
		''' The cache field is the column name plus _W. The property, the field and its line in
		''' WhereClauseReset must all name the same field for a reset to reach this cache.
		''' </summary>
		Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia() As WhereParameter 
			Get
				If _CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia_W Is Nothing Then
					_CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia_W = TearOff.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia
				End If
				Return _CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoContado() As WhereParameter 
			Get
				If _CondicionesPagoOrdenesExigiendoPagoContado_W Is Nothing Then
					_CondicionesPagoOrdenesExigiendoPagoContado_W = TearOff.CondicionesPagoOrdenesExigiendoPagoContado
				End If
				Return _CondicionesPagoOrdenesExigiendoPagoContado_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoDemeritosTotales() As WhereParameter 
			Get
				If _CondicionesPagoDemeritosTotales_W Is Nothing Then
					_CondicionesPagoDemeritosTotales_W = TearOff.CondicionesPagoDemeritosTotales
				End If
				Return _CondicionesPagoDemeritosTotales_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoPuntajeObtenido() As WhereParameter 
			Get
				If _CondicionesPagoPuntajeObtenido_W Is Nothing Then
					_CondicionesPagoPuntajeObtenido_W = TearOff.CondicionesPagoPuntajeObtenido
				End If
				Return _CondicionesPagoPuntajeObtenido_W
			End Get
		End Property

		''' <summary>
		''' PuntajeTotalAsignado is cached like every other column: one condition per column
		''' until reset.
		''' </summary>
		Public ReadOnly Property PuntajeTotalAsignado() As WhereParameter 
			Get
				If _PuntajeTotalAsignado_W Is Nothing Then
					_PuntajeTotalAsignado_W = TearOff.PuntajeTotalAsignado
				End If
				Return _PuntajeTotalAsignado_W
			End Get
		End Property

		Public ReadOnly Property PuntajeTotalObtenido() As WhereParameter 
			Get
				If _PuntajeTotalObtenido_W Is Nothing Then
					_PuntajeTotalObtenido_W = TearOff.PuntajeTotalObtenido
				End If
				Return _PuntajeTotalObtenido_W
			End Get
		End Property

		''' <summary>
		''' Cached filter on Realizo. Its value is typed by the VarChar definition from
		''' Parameters.Realizo.
		''' </summary>
		Public ReadOnly Property Realizo() As WhereParameter 
			Get
				If _Realizo_W Is Nothing Then
					_Realizo_W = TearOff.Realizo
				End If
				Return _Realizo_W
			End Get
		End Property

		Public ReadOnly Property Reviso() As WhereParameter 
			Get
				If _Reviso_W Is Nothing Then
					_Reviso_W = TearOff.Reviso
				End If
				Return _Reviso_W
			End Get
		End Property

		Public ReadOnly Property Aprobo() As WhereParameter 
			Get
				If _Aprobo_W Is Nothing Then
					_Aprobo_W = TearOff.Aprobo
				End If
				Return _Aprobo_W
			End Get
		End Property

		''' <summary>
		''' Last cached property. Each property in this section has a matching field below and a
		''' matching line in WhereClauseReset.
		''' </summary>
		Public ReadOnly Property Coordinador() As WhereParameter 
			Get
				If _Coordinador_W Is Nothing Then
					_Coordinador_W = TearOff.Coordinador
				End If
				Return _Coordinador_W
			End Get
		End Property

		''' <summary>
		''' Nothing means this clause has not added a parameter for that column since
		''' construction or the last WhereClauseReset.
		''' </summary>
		Private _Consecutivo_W As WhereParameter = Nothing
		''' <summary>
		''' One field per column, each named after its column with _W. Every field starts as Nothing
		''' and is set only by its own property.
		''' </summary>
		Private _Fecha_W As WhereParameter = Nothing
		''' <summary>
		''' Holds only the Empresa parameter that Where itself added. Empresa parameters added
		''' through TearOff are not tracked here.
		''' </summary>
		Private _Empresa_W As WhereParameter = Nothing
		Private _Desde_W As WhereParameter = Nothing
		Private _Hasta_W As WhereParameter = Nothing
		Private _ServicioPrestadosPeriodo_W As WhereParameter = Nothing
		Private _PosVentaPuntajeAsignado_W As WhereParameter = Nothing
		Private _PosVentaQuejasAtendidasSolucionadas_W As WhereParameter = Nothing
		Private _PosVentaQuejasNoSolucionadasContestadas_W As WhereParameter = Nothing
		Private _PosVentaDemeritosTotales_W As WhereParameter = Nothing
		Private _PosVentaPuntajeObtenido_W As WhereParameter = Nothing
		Private _CumplimientoPrestadosPeriodo_W As WhereParameter = Nothing
		Private _CumpliientoPuntateAsignado_W As WhereParameter = Nothing
		Private _CumplimientoEnviosEntregadosTiempo_W As WhereParameter = Nothing
		Private _CumplimientoEnviosRetrasados_W As WhereParameter = Nothing
		Private _CumplimientoDemeritosTotales_W As WhereParameter = Nothing
		Private _CumplimientoPuntajeObtenido_W As WhereParameter = Nothing
		Private _PrecioPuntajeAsignado_W As WhereParameter = Nothing
		Private _PrecioPrestadosPeriodo_W As WhereParameter = Nothing
		Private _PrecioOrdenesIgualoMasBajoCompetencia_W As WhereParameter = Nothing
		Private _PrecioOrdenes1a5MasAltoCompetencia_W As WhereParameter = Nothing
		Private _PrecioOrdenes6a10MasAltoCompetencia_W As WhereParameter = Nothing
		Private _PrecioOrdenes11a20MasAltoCompetencia_W As WhereParameter = Nothing
		Private _PrecioOrdenes21a50MasAltoCompetencia_W As WhereParameter = Nothing
		Private _PrecioOrdenes50MasAltoCompetencia_W As WhereParameter = Nothing
		Private _PrecioDemeritosTotales_W As WhereParameter = Nothing
		Private _PrecioPuntajeObtenido_W As WhereParameter = Nothing
		Private _CondicionesPagoPrestadosPeriodo_W As WhereParameter = Nothing
		Private _CondicionesPagoPuntajeAsignado_W As WhereParameter = Nothing
		Private _CondicionesPagoOrdenesPagoa30dDiasoMas_W As WhereParameter = Nothing
		Private _CondicionesPagoOrdenesExigiendoPagoaMenos30Dias_W As WhereParameter = Nothing
		Private _CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia_W As WhereParameter = Nothing
		Private _CondicionesPagoOrdenesExigiendoPagoContado_W As WhereParameter = Nothing
		Private _CondicionesPagoDemeritosTotales_W As WhereParameter = Nothing
		Private _CondicionesPagoPuntajeObtenido_W As WhereParameter = Nothing
		Private _PuntajeTotalAsignado_W As WhereParameter = Nothing
		Private _PuntajeTotalObtenido_W As WhereParameter = Nothing
		Private _Realizo_W As WhereParameter = Nothing
		Private _Reviso_W As WhereParameter = Nothing
		Private _Aprobo_W As WhereParameter = Nothing
		Private _Coordinador_W As WhereParameter = Nothing

		''' <summary>
		''' Clears the cache and then flushes the query's where parameters, and both halves are
		''' needed. Without the flush, old conditions stay in the query. Without clearing the
		''' cache, the next read would return a parameter that is no longer in the query, and
		''' setting its value would filter nothing.
		''' </summary>
		Public Sub WhereClauseReset()

		' All 41 cache fields are cleared here one by one. A field left off this list would keep
		' returning a parameter that the flush below removes.
		_Consecutivo_W = Nothing
		_Fecha_W = Nothing
		_Empresa_W = Nothing
		_Desde_W = Nothing
		_Hasta_W = Nothing
		_ServicioPrestadosPeriodo_W = Nothing
		_PosVentaPuntajeAsignado_W = Nothing
		_PosVentaQuejasAtendidasSolucionadas_W = Nothing
		_PosVentaQuejasNoSolucionadasContestadas_W = Nothing
		_PosVentaDemeritosTotales_W = Nothing
		_PosVentaPuntajeObtenido_W = Nothing
		_CumplimientoPrestadosPeriodo_W = Nothing
		_CumpliientoPuntateAsignado_W = Nothing
		_CumplimientoEnviosEntregadosTiempo_W = Nothing
		_CumplimientoEnviosRetrasados_W = Nothing
		_CumplimientoDemeritosTotales_W = Nothing
		_CumplimientoPuntajeObtenido_W = Nothing
		_PrecioPuntajeAsignado_W = Nothing
		_PrecioPrestadosPeriodo_W = Nothing
		_PrecioOrdenesIgualoMasBajoCompetencia_W = Nothing
		_PrecioOrdenes1a5MasAltoCompetencia_W = Nothing
		_PrecioOrdenes6a10MasAltoCompetencia_W = Nothing
		_PrecioOrdenes11a20MasAltoCompetencia_W = Nothing
		_PrecioOrdenes21a50MasAltoCompetencia_W = Nothing
		_PrecioOrdenes50MasAltoCompetencia_W = Nothing
		_PrecioDemeritosTotales_W = Nothing
		_PrecioPuntajeObtenido_W = Nothing
		_CondicionesPagoPrestadosPeriodo_W = Nothing
		_CondicionesPagoPuntajeAsignado_W = Nothing
		_CondicionesPagoOrdenesPagoa30dDiasoMas_W = Nothing
		_CondicionesPagoOrdenesExigiendoPagoaMenos30Dias_W = Nothing
		_CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia_W = Nothing
		_CondicionesPagoOrdenesExigiendoPagoContado_W = Nothing
		_CondicionesPagoDemeritosTotales_W = Nothing
		_CondicionesPagoPuntajeObtenido_W = Nothing
		_PuntajeTotalAsignado_W = Nothing
		_PuntajeTotalObtenido_W = Nothing
		_Realizo_W = Nothing
		_Reviso_W = Nothing
		_Aprobo_W = Nothing
		' Coordinador is the last field cleared. The flush that follows then empties the query's
		' where list as a whole.
		_Coordinador_W = Nothing
			' The flush empties the query's where list, including parameters added through
			' TearOff, which the fields above never track.
			Me._entity.Query.FlushWhereParameters()

		End Sub
	
		''' <summary>
		''' The entity passed in by the Where property. Nested TearOff code reaches its Query
		''' through _clause._entity.
		''' </summary>
		Private _entity As BusinessEntity

		''' <summary>
		''' Bound to one entity for the clause's whole life; a new entity needs a new clause,
		''' which the Where property creates.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			' The entity is kept as a BusinessEntity, so only members of that type, such as Query,
			' are reached through it.
			Me._entity = entity
		End Sub	
	
		''' <summary>
		''' Stays Nothing until TearOff is first read, either directly or through a cached
		''' property's first read.
		''' </summary>
		Private _tearOff As TearOffWhereParameter
		''' <summary>
		''' One TearOff object per clause, made on first use. Sharing it is harmless because it
		''' keeps no parameters of its own.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffWhereParameter
			Get
				' Created lazily, so a clause that is only reset and never read builds no TearOff
				' object.
				If _tearOff Is Nothing Then
					' Me is passed so the tear-off can reach this clause's entity. That reference
					' is its only state.
					_tearOff = new TearOffWhereParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

	End Class


	''' <summary>
	''' Created on first read and kept until FlushData drops it, so successive reads share one
	''' cache of where parameters.
	''' </summary>
	Public ReadOnly Property Where() As WhereClause
		Get
			' FlushData sets _whereClause to Nothing, so the first read after a flush lands here
			' and builds a clause with every cache field empty.
			If _whereClause Is Nothing Then
				' Me is the entity. The clause stores it as a BusinessEntity and reaches its Query
				' from then on.
				_whereClause = New WhereClause(Me)
			End If

			Return _whereClause
		End Get
	End Property

	''' <summary>
	''' Instance state, so two entities never share a where clause. Every read of Where on this
	''' entity returns this one object until FlushData drops it.
	''' </summary>
	Private _whereClause As WhereClause = Nothing
#End Region	

#Region "Aggregate Clause"
	''' <summary>
	''' Same pattern as WhereClause for aggregate columns. Each property creates its
	''' AggregateParameter once, adds it to the query and returns it until AggregateClauseReset.
	''' </summary>
	Public Class AggregateClause

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Every read adds a new AggregateParameter to the query. Reading
		''' TearOff.PuntajeTotalObtenido twice puts that column into the aggregate list twice;
		''' reading Aggregate.PuntajeTotalObtenido twice puts it in once.
		''' </summary>
		Public class TearOffAggregateParameter

			''' <summary>
			''' Holds only the owning clause, used to reach the entity's Query.
			''' </summary>
			Public Sub New(ByVal clause As AggregateClause)
				' Set once from the owning clause. Every aggregate built by this object goes to
				' that clause's entity's Query.
				Me._clause = clause
			End Sub
	
			''' <summary>
			''' Reading this property adds an aggregate on Consecutivo each time, so even a read for
			''' inspection changes the query.
			''' </summary>
			Public ReadOnly Property Consecutivo() As AggregateParameter
				Get
					' The local is named where but holds an AggregateParameter, built from the
					' same ColumnNames and Parameters entries as a where parameter.
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
					' Added to the aggregate list on this read, before the caller configures
					' the returned parameter.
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

			''' <summary>
			''' Empresa aggregates carry the VarChar size 20 definition from Parameters.Empresa.
			''' </summary>
			Public ReadOnly Property Empresa() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Empresa, Parameters.Empresa)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Desde() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Desde, Parameters.Desde)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Hasta() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Hasta, Parameters.Hasta)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' For Decimal columns like this one, the aggregate carries a Decimal definition with
			''' no precision or scale set.
			''' </summary>
			Public ReadOnly Property ServicioPrestadosPeriodo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ServicioPrestadosPeriodo, Parameters.ServicioPrestadosPeriodo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PosVentaPuntajeAsignado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PosVentaPuntajeAsignado, Parameters.PosVentaPuntajeAsignado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PosVentaQuejasAtendidasSolucionadas() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PosVentaQuejasAtendidasSolucionadas, Parameters.PosVentaQuejasAtendidasSolucionadas)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PosVentaQuejasNoSolucionadasContestadas() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PosVentaQuejasNoSolucionadasContestadas, Parameters.PosVentaQuejasNoSolucionadasContestadas)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Aggregates over PosVentaDemeritosTotales work on the totals as callers saved them,
			''' not on totals recomputed from the complaint counts.
			''' </summary>
			Public ReadOnly Property PosVentaDemeritosTotales() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PosVentaDemeritosTotales, Parameters.PosVentaDemeritosTotales)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PosVentaPuntajeObtenido() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PosVentaPuntajeObtenido, Parameters.PosVentaPuntajeObtenido)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CumplimientoPrestadosPeriodo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CumplimientoPrestadosPeriodo, Parameters.CumplimientoPrestadosPeriodo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Built from the same ColumnNames and Parameters entries as the where and save paths,
			''' so all three use one spelling for this column.
			''' </summary>
			Public ReadOnly Property CumpliientoPuntateAsignado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CumpliientoPuntateAsignado, Parameters.CumpliientoPuntateAsignado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CumplimientoEnviosEntregadosTiempo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CumplimientoEnviosEntregadosTiempo, Parameters.CumplimientoEnviosEntregadosTiempo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CumplimientoEnviosRetrasados() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CumplimientoEnviosRetrasados, Parameters.CumplimientoEnviosRetrasados)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CumplimientoDemeritosTotales() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CumplimientoDemeritosTotales, Parameters.CumplimientoDemeritosTotales)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CumplimientoPuntajeObtenido() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CumplimientoPuntajeObtenido, Parameters.CumplimientoPuntajeObtenido)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioPuntajeAsignado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PrecioPuntajeAsignado, Parameters.PrecioPuntajeAsignado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioPrestadosPeriodo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PrecioPrestadosPeriodo, Parameters.PrecioPrestadosPeriodo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Each band has its own tear-off property, and every read of any of them adds one
			''' aggregate.
			''' </summary>
			Public ReadOnly Property PrecioOrdenesIgualoMasBajoCompetencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PrecioOrdenesIgualoMasBajoCompetencia, Parameters.PrecioOrdenesIgualoMasBajoCompetencia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioOrdenes1a5MasAltoCompetencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PrecioOrdenes1a5MasAltoCompetencia, Parameters.PrecioOrdenes1a5MasAltoCompetencia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioOrdenes6a10MasAltoCompetencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PrecioOrdenes6a10MasAltoCompetencia, Parameters.PrecioOrdenes6a10MasAltoCompetencia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioOrdenes11a20MasAltoCompetencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PrecioOrdenes11a20MasAltoCompetencia, Parameters.PrecioOrdenes11a20MasAltoCompetencia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioOrdenes21a50MasAltoCompetencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PrecioOrdenes21a50MasAltoCompetencia, Parameters.PrecioOrdenes21a50MasAltoCompetencia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioOrdenes50MasAltoCompetencia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PrecioOrdenes50MasAltoCompetencia, Parameters.PrecioOrdenes50MasAltoCompetencia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioDemeritosTotales() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PrecioDemeritosTotales, Parameters.PrecioDemeritosTotales)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PrecioPuntajeObtenido() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PrecioPuntajeObtenido, Parameters.PrecioPuntajeObtenido)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoPrestadosPeriodo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CondicionesPagoPrestadosPeriodo, Parameters.CondicionesPagoPrestadosPeriodo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoPuntajeAsignado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CondicionesPagoPuntajeAsignado, Parameters.CondicionesPagoPuntajeAsignado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoOrdenesPagoa30dDiasoMas() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CondicionesPagoOrdenesPagoa30dDiasoMas, Parameters.CondicionesPagoOrdenesPagoa30dDiasoMas)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoaMenos30Dias() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias, Parameters.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia, Parameters.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoContado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CondicionesPagoOrdenesExigiendoPagoContado, Parameters.CondicionesPagoOrdenesExigiendoPagoContado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoDemeritosTotales() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CondicionesPagoDemeritosTotales, Parameters.CondicionesPagoDemeritosTotales)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property CondicionesPagoPuntajeObtenido() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CondicionesPagoPuntajeObtenido, Parameters.CondicionesPagoPuntajeObtenido)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' An aggregate over PuntajeTotalAsignado covers only the stored overall figure.
			''' </summary>
			Public ReadOnly Property PuntajeTotalAsignado() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PuntajeTotalAsignado, Parameters.PuntajeTotalAsignado)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property PuntajeTotalObtenido() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PuntajeTotalObtenido, Parameters.PuntajeTotalObtenido)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Realizo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Realizo, Parameters.Realizo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Reviso() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Reviso, Parameters.Reviso)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			Public ReadOnly Property Aprobo() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Aprobo, Parameters.Aprobo)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property

			''' <summary>
			''' Last aggregate tear-off. A new column needs a property here, a cached property and
			''' field below, and a line in AggregateClauseReset.
			''' </summary>
			Public ReadOnly Property Coordinador() As AggregateParameter
				Get
					Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Coordinador, Parameters.Coordinador)
					Me._clause._entity.Query.AddAggregateParameter(where)
					Return where
				End Get
			End Property


			''' <summary>
			''' No aggregate parameters are kept here; each one goes straight to the query.
			''' </summary>
			Private _clause as AggregateClause
		End Class
#End Region	

		''' <summary>
		''' The first read creates the parameter through TearOff and adds it to the query. Later
		''' reads return the cached one without adding another.
		''' </summary>
		Public ReadOnly Property Consecutivo() As AggregateParameter 
			Get
				' Same lazy cache as in WhereClause: while the field is Nothing, TearOff builds
				' and adds the parameter, and the field keeps it.
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
			End Get
		End Property

		''' <summary>
		''' Example: reading Aggregate.Fecha three times adds one Fecha aggregate and returns that
		''' same object all three times.
		''' </summary>
		Public ReadOnly Property Fecha() As AggregateParameter 
			Get
				If _Fecha_W Is Nothing Then
					_Fecha_W = TearOff.Fecha
				End If
				Return _Fecha_W
			End Get
		End Property

		Public ReadOnly Property Empresa() As AggregateParameter 
			Get
				If _Empresa_W Is Nothing Then
					_Empresa_W = TearOff.Empresa
				End If
				Return _Empresa_W
			End Get
		End Property

		Public ReadOnly Property Desde() As AggregateParameter 
			Get
				If _Desde_W Is Nothing Then
					_Desde_W = TearOff.Desde
				End If
				Return _Desde_W
			End Get
		End Property

		Public ReadOnly Property Hasta() As AggregateParameter 
			Get
				If _Hasta_W Is Nothing Then
					_Hasta_W = TearOff.Hasta
				End If
				Return _Hasta_W
			End Get
		End Property

		''' <summary>
		''' The first read after AggregateClauseReset adds a fresh aggregate on this column. The one
		''' from before the reset is no longer returned.
		''' </summary>
		Public ReadOnly Property ServicioPrestadosPeriodo() As AggregateParameter 
			Get
				If _ServicioPrestadosPeriodo_W Is Nothing Then
					_ServicioPrestadosPeriodo_W = TearOff.ServicioPrestadosPeriodo
				End If
				Return _ServicioPrestadosPeriodo_W
			End Get
		End Property

		Public ReadOnly Property PosVentaPuntajeAsignado() As AggregateParameter 
			Get
				If _PosVentaPuntajeAsignado_W Is Nothing Then
					_PosVentaPuntajeAsignado_W = TearOff.PosVentaPuntajeAsignado
				End If
				Return _PosVentaPuntajeAsignado_W
			End Get
		End Property

		Public ReadOnly Property PosVentaQuejasAtendidasSolucionadas() As AggregateParameter 
			Get
				If _PosVentaQuejasAtendidasSolucionadas_W Is Nothing Then
					_PosVentaQuejasAtendidasSolucionadas_W = TearOff.PosVentaQuejasAtendidasSolucionadas
				End If
				Return _PosVentaQuejasAtendidasSolucionadas_W
			End Get
		End Property

		Public ReadOnly Property PosVentaQuejasNoSolucionadasContestadas() As AggregateParameter 
			Get
				If _PosVentaQuejasNoSolucionadasContestadas_W Is Nothing Then
					_PosVentaQuejasNoSolucionadasContestadas_W = TearOff.PosVentaQuejasNoSolucionadasContestadas
				End If
				Return _PosVentaQuejasNoSolucionadasContestadas_W
			End Get
		End Property

		Public ReadOnly Property PosVentaDemeritosTotales() As AggregateParameter 
			Get
				If _PosVentaDemeritosTotales_W Is Nothing Then
					_PosVentaDemeritosTotales_W = TearOff.PosVentaDemeritosTotales
				End If
				Return _PosVentaDemeritosTotales_W
			End Get
		End Property

		Public ReadOnly Property PosVentaPuntajeObtenido() As AggregateParameter 
			Get
				If _PosVentaPuntajeObtenido_W Is Nothing Then
					_PosVentaPuntajeObtenido_W = TearOff.PosVentaPuntajeObtenido
				End If
				Return _PosVentaPuntajeObtenido_W
			End Get
		End Property

		Public ReadOnly Property CumplimientoPrestadosPeriodo() As AggregateParameter 
			Get
				If _CumplimientoPrestadosPeriodo_W Is Nothing Then
					_CumplimientoPrestadosPeriodo_W = TearOff.CumplimientoPrestadosPeriodo
				End If
				Return _CumplimientoPrestadosPeriodo_W
			End Get
		End Property

		''' <summary>
		''' The cache field and the property use the column's spelling, as in WhereClause.
		''' </summary>
		Public ReadOnly Property CumpliientoPuntateAsignado() As AggregateParameter 
			Get
				If _CumpliientoPuntateAsignado_W Is Nothing Then
					_CumpliientoPuntateAsignado_W = TearOff.CumpliientoPuntateAsignado
				End If
				Return _CumpliientoPuntateAsignado_W
			End Get
		End Property

		Public ReadOnly Property CumplimientoEnviosEntregadosTiempo() As AggregateParameter 
			Get
				If _CumplimientoEnviosEntregadosTiempo_W Is Nothing Then
					_CumplimientoEnviosEntregadosTiempo_W = TearOff.CumplimientoEnviosEntregadosTiempo
				End If
				Return _CumplimientoEnviosEntregadosTiempo_W
			End Get
		End Property

		Public ReadOnly Property CumplimientoEnviosRetrasados() As AggregateParameter 
			Get
				If _CumplimientoEnviosRetrasados_W Is Nothing Then
					_CumplimientoEnviosRetrasados_W = TearOff.CumplimientoEnviosRetrasados
				End If
				Return _CumplimientoEnviosRetrasados_W
			End Get
		End Property

		Public ReadOnly Property CumplimientoDemeritosTotales() As AggregateParameter 
			Get
				If _CumplimientoDemeritosTotales_W Is Nothing Then
					_CumplimientoDemeritosTotales_W = TearOff.CumplimientoDemeritosTotales
				End If
				Return _CumplimientoDemeritosTotales_W
			End Get
		End Property

		Public ReadOnly Property CumplimientoPuntajeObtenido() As AggregateParameter 
			Get
				If _CumplimientoPuntajeObtenido_W Is Nothing Then
					_CumplimientoPuntajeObtenido_W = TearOff.CumplimientoPuntajeObtenido
				End If
				Return _CumplimientoPuntajeObtenido_W
			End Get
		End Property

		Public ReadOnly Property PrecioPuntajeAsignado() As AggregateParameter 
			Get
				If _PrecioPuntajeAsignado_W Is Nothing Then
					_PrecioPuntajeAsignado_W = TearOff.PrecioPuntajeAsignado
				End If
				Return _PrecioPuntajeAsignado_W
			End Get
		End Property

		Public ReadOnly Property PrecioPrestadosPeriodo() As AggregateParameter 
			Get
				If _PrecioPrestadosPeriodo_W Is Nothing Then
					_PrecioPrestadosPeriodo_W = TearOff.PrecioPrestadosPeriodo
				End If
				Return _PrecioPrestadosPeriodo_W
			End Get
		End Property

		''' <summary>
		''' Band aggregates are cached per band. Asking for two bands adds two aggregates, and
		''' asking for one band twice adds one.
		''' </summary>
		Public ReadOnly Property PrecioOrdenesIgualoMasBajoCompetencia() As AggregateParameter 
			Get
				If _PrecioOrdenesIgualoMasBajoCompetencia_W Is Nothing Then
					_PrecioOrdenesIgualoMasBajoCompetencia_W = TearOff.PrecioOrdenesIgualoMasBajoCompetencia
				End If
				Return _PrecioOrdenesIgualoMasBajoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioOrdenes1a5MasAltoCompetencia() As AggregateParameter 
			Get
				If _PrecioOrdenes1a5MasAltoCompetencia_W Is Nothing Then
					_PrecioOrdenes1a5MasAltoCompetencia_W = TearOff.PrecioOrdenes1a5MasAltoCompetencia
				End If
				Return _PrecioOrdenes1a5MasAltoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioOrdenes6a10MasAltoCompetencia() As AggregateParameter 
			Get
				If _PrecioOrdenes6a10MasAltoCompetencia_W Is Nothing Then
					_PrecioOrdenes6a10MasAltoCompetencia_W = TearOff.PrecioOrdenes6a10MasAltoCompetencia
				End If
				Return _PrecioOrdenes6a10MasAltoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioOrdenes11a20MasAltoCompetencia() As AggregateParameter 
			Get
				If _PrecioOrdenes11a20MasAltoCompetencia_W Is Nothing Then
					_PrecioOrdenes11a20MasAltoCompetencia_W = TearOff.PrecioOrdenes11a20MasAltoCompetencia
				End If
				Return _PrecioOrdenes11a20MasAltoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioOrdenes21a50MasAltoCompetencia() As AggregateParameter 
			Get
				If _PrecioOrdenes21a50MasAltoCompetencia_W Is Nothing Then
					_PrecioOrdenes21a50MasAltoCompetencia_W = TearOff.PrecioOrdenes21a50MasAltoCompetencia
				End If
				Return _PrecioOrdenes21a50MasAltoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioOrdenes50MasAltoCompetencia() As AggregateParameter 
			Get
				If _PrecioOrdenes50MasAltoCompetencia_W Is Nothing Then
					_PrecioOrdenes50MasAltoCompetencia_W = TearOff.PrecioOrdenes50MasAltoCompetencia
				End If
				Return _PrecioOrdenes50MasAltoCompetencia_W
			End Get
		End Property

		Public ReadOnly Property PrecioDemeritosTotales() As AggregateParameter 
			Get
				If _PrecioDemeritosTotales_W Is Nothing Then
					_PrecioDemeritosTotales_W = TearOff.PrecioDemeritosTotales
				End If
				Return _PrecioDemeritosTotales_W
			End Get
		End Property

		Public ReadOnly Property PrecioPuntajeObtenido() As AggregateParameter 
			Get
				If _PrecioPuntajeObtenido_W Is Nothing Then
					_PrecioPuntajeObtenido_W = TearOff.PrecioPuntajeObtenido
				End If
				Return _PrecioPuntajeObtenido_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoPrestadosPeriodo() As AggregateParameter 
			Get
				If _CondicionesPagoPrestadosPeriodo_W Is Nothing Then
					_CondicionesPagoPrestadosPeriodo_W = TearOff.CondicionesPagoPrestadosPeriodo
				End If
				Return _CondicionesPagoPrestadosPeriodo_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoPuntajeAsignado() As AggregateParameter 
			Get
				If _CondicionesPagoPuntajeAsignado_W Is Nothing Then
					_CondicionesPagoPuntajeAsignado_W = TearOff.CondicionesPagoPuntajeAsignado
				End If
				Return _CondicionesPagoPuntajeAsignado_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoOrdenesPagoa30dDiasoMas() As AggregateParameter 
			Get
				If _CondicionesPagoOrdenesPagoa30dDiasoMas_W Is Nothing Then
					_CondicionesPagoOrdenesPagoa30dDiasoMas_W = TearOff.CondicionesPagoOrdenesPagoa30dDiasoMas
				End If
				Return _CondicionesPagoOrdenesPagoa30dDiasoMas_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoaMenos30Dias() As AggregateParameter 
			Get
				If _CondicionesPagoOrdenesExigiendoPagoaMenos30Dias_W Is Nothing Then
					_CondicionesPagoOrdenesExigiendoPagoaMenos30Dias_W = TearOff.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias
				End If
				Return _CondicionesPagoOrdenesExigiendoPagoaMenos30Dias_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia() As AggregateParameter 
			Get
				If _CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia_W Is Nothing Then
					_CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia_W = TearOff.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia
				End If
				Return _CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoOrdenesExigiendoPagoContado() As AggregateParameter 
			Get
				If _CondicionesPagoOrdenesExigiendoPagoContado_W Is Nothing Then
					_CondicionesPagoOrdenesExigiendoPagoContado_W = TearOff.CondicionesPagoOrdenesExigiendoPagoContado
				End If
				Return _CondicionesPagoOrdenesExigiendoPagoContado_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoDemeritosTotales() As AggregateParameter 
			Get
				If _CondicionesPagoDemeritosTotales_W Is Nothing Then
					_CondicionesPagoDemeritosTotales_W = TearOff.CondicionesPagoDemeritosTotales
				End If
				Return _CondicionesPagoDemeritosTotales_W
			End Get
		End Property

		Public ReadOnly Property CondicionesPagoPuntajeObtenido() As AggregateParameter 
			Get
				If _CondicionesPagoPuntajeObtenido_W Is Nothing Then
					_CondicionesPagoPuntajeObtenido_W = TearOff.CondicionesPagoPuntajeObtenido
				End If
				Return _CondicionesPagoPuntajeObtenido_W
			End Get
		End Property

		''' <summary>
		''' Cached like the others: repeated reads ask for one aggregate on PuntajeTotalAsignado
		''' until reset.
		''' </summary>
		Public ReadOnly Property PuntajeTotalAsignado() As AggregateParameter 
			Get
				If _PuntajeTotalAsignado_W Is Nothing Then
					_PuntajeTotalAsignado_W = TearOff.PuntajeTotalAsignado
				End If
				Return _PuntajeTotalAsignado_W
			End Get
		End Property

		Public ReadOnly Property PuntajeTotalObtenido() As AggregateParameter 
			Get
				If _PuntajeTotalObtenido_W Is Nothing Then
					_PuntajeTotalObtenido_W = TearOff.PuntajeTotalObtenido
				End If
				Return _PuntajeTotalObtenido_W
			End Get
		End Property

		Public ReadOnly Property Realizo() As AggregateParameter 
			Get
				If _Realizo_W Is Nothing Then
					_Realizo_W = TearOff.Realizo
				End If
				Return _Realizo_W
			End Get
		End Property

		Public ReadOnly Property Reviso() As AggregateParameter 
			Get
				If _Reviso_W Is Nothing Then
					_Reviso_W = TearOff.Reviso
				End If
				Return _Reviso_W
			End Get
		End Property

		Public ReadOnly Property Aprobo() As AggregateParameter 
			Get
				If _Aprobo_W Is Nothing Then
					_Aprobo_W = TearOff.Aprobo
				End If
				Return _Aprobo_W
			End Get
		End Property

		''' <summary>
		''' Last cached aggregate property. Each one has a field below and a line in
		''' AggregateClauseReset.
		''' </summary>
		Public ReadOnly Property Coordinador() As AggregateParameter 
			Get
				If _Coordinador_W Is Nothing Then
					_Coordinador_W = TearOff.Coordinador
				End If
				Return _Coordinador_W
			End Get
		End Property

		''' <summary>
		''' Nothing means no aggregate has been added for that column since construction or the
		''' last AggregateClauseReset.
		''' </summary>
		Private _Consecutivo_W As AggregateParameter = Nothing
		''' <summary>
		''' These have the same names as the WhereClause fields but are separate fields holding
		''' AggregateParameter objects, so resetting one clause never clears the other.
		''' </summary>
		Private _Fecha_W As AggregateParameter = Nothing
		Private _Empresa_W As AggregateParameter = Nothing
		Private _Desde_W As AggregateParameter = Nothing
		Private _Hasta_W As AggregateParameter = Nothing
		Private _ServicioPrestadosPeriodo_W As AggregateParameter = Nothing
		Private _PosVentaPuntajeAsignado_W As AggregateParameter = Nothing
		Private _PosVentaQuejasAtendidasSolucionadas_W As AggregateParameter = Nothing
		Private _PosVentaQuejasNoSolucionadasContestadas_W As AggregateParameter = Nothing
		Private _PosVentaDemeritosTotales_W As AggregateParameter = Nothing
		Private _PosVentaPuntajeObtenido_W As AggregateParameter = Nothing
		Private _CumplimientoPrestadosPeriodo_W As AggregateParameter = Nothing
		Private _CumpliientoPuntateAsignado_W As AggregateParameter = Nothing
		Private _CumplimientoEnviosEntregadosTiempo_W As AggregateParameter = Nothing
		Private _CumplimientoEnviosRetrasados_W As AggregateParameter = Nothing
		Private _CumplimientoDemeritosTotales_W As AggregateParameter = Nothing
		Private _CumplimientoPuntajeObtenido_W As AggregateParameter = Nothing
		Private _PrecioPuntajeAsignado_W As AggregateParameter = Nothing
		Private _PrecioPrestadosPeriodo_W As AggregateParameter = Nothing
		Private _PrecioOrdenesIgualoMasBajoCompetencia_W As AggregateParameter = Nothing
		Private _PrecioOrdenes1a5MasAltoCompetencia_W As AggregateParameter = Nothing
		Private _PrecioOrdenes6a10MasAltoCompetencia_W As AggregateParameter = Nothing
		Private _PrecioOrdenes11a20MasAltoCompetencia_W As AggregateParameter = Nothing
		Private _PrecioOrdenes21a50MasAltoCompetencia_W As AggregateParameter = Nothing
		Private _PrecioOrdenes50MasAltoCompetencia_W As AggregateParameter = Nothing
		Private _PrecioDemeritosTotales_W As AggregateParameter = Nothing
		Private _PrecioPuntajeObtenido_W As AggregateParameter = Nothing
		Private _CondicionesPagoPrestadosPeriodo_W As AggregateParameter = Nothing
		Private _CondicionesPagoPuntajeAsignado_W As AggregateParameter = Nothing
		Private _CondicionesPagoOrdenesPagoa30dDiasoMas_W As AggregateParameter = Nothing
		Private _CondicionesPagoOrdenesExigiendoPagoaMenos30Dias_W As AggregateParameter = Nothing
		Private _CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia_W As AggregateParameter = Nothing
		Private _CondicionesPagoOrdenesExigiendoPagoContado_W As AggregateParameter = Nothing
		Private _CondicionesPagoDemeritosTotales_W As AggregateParameter = Nothing
		Private _CondicionesPagoPuntajeObtenido_W As AggregateParameter = Nothing
		Private _PuntajeTotalAsignado_W As AggregateParameter = Nothing
		Private _PuntajeTotalObtenido_W As AggregateParameter = Nothing
		Private _Realizo_W As AggregateParameter = Nothing
		Private _Reviso_W As AggregateParameter = Nothing
		Private _Aprobo_W As AggregateParameter = Nothing
		Private _Coordinador_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cache and then flushes the query's aggregate parameters. Skipping the
		''' first step would leave cached parameters that are no longer in the query; skipping
		''' the second would leave old aggregates in it.
		''' </summary>
		Public Sub AggregateClauseReset()

	' The 41 fields are cleared one by one. A field left out would keep handing back an aggregate
	' that the flush below removes from the query.
	_Consecutivo_W = Nothing
	_Fecha_W = Nothing
	_Empresa_W = Nothing
	_Desde_W = Nothing
	_Hasta_W = Nothing
	_ServicioPrestadosPeriodo_W = Nothing
	_PosVentaPuntajeAsignado_W = Nothing
	_PosVentaQuejasAtendidasSolucionadas_W = Nothing
	_PosVentaQuejasNoSolucionadasContestadas_W = Nothing
	_PosVentaDemeritosTotales_W = Nothing
	_PosVentaPuntajeObtenido_W = Nothing
	_CumplimientoPrestadosPeriodo_W = Nothing
	_CumpliientoPuntateAsignado_W = Nothing
	_CumplimientoEnviosEntregadosTiempo_W = Nothing
	_CumplimientoEnviosRetrasados_W = Nothing
	_CumplimientoDemeritosTotales_W = Nothing
	_CumplimientoPuntajeObtenido_W = Nothing
	_PrecioPuntajeAsignado_W = Nothing
	_PrecioPrestadosPeriodo_W = Nothing
	_PrecioOrdenesIgualoMasBajoCompetencia_W = Nothing
	_PrecioOrdenes1a5MasAltoCompetencia_W = Nothing
	_PrecioOrdenes6a10MasAltoCompetencia_W = Nothing
	_PrecioOrdenes11a20MasAltoCompetencia_W = Nothing
	_PrecioOrdenes21a50MasAltoCompetencia_W = Nothing
	_PrecioOrdenes50MasAltoCompetencia_W = Nothing
	_PrecioDemeritosTotales_W = Nothing
	_PrecioPuntajeObtenido_W = Nothing
	_CondicionesPagoPrestadosPeriodo_W = Nothing
	_CondicionesPagoPuntajeAsignado_W = Nothing
	_CondicionesPagoOrdenesPagoa30dDiasoMas_W = Nothing
	_CondicionesPagoOrdenesExigiendoPagoaMenos30Dias_W = Nothing
	_CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia_W = Nothing
	_CondicionesPagoOrdenesExigiendoPagoContado_W = Nothing
	_CondicionesPagoDemeritosTotales_W = Nothing
	_CondicionesPagoPuntajeObtenido_W = Nothing
	_PuntajeTotalAsignado_W = Nothing
	_PuntajeTotalObtenido_W = Nothing
	_Realizo_W = Nothing
	_Reviso_W = Nothing
	_Aprobo_W = Nothing
	_Coordinador_W = Nothing
			' The flush also removes aggregates added through TearOff, which the fields above
			' do not track.
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		''' <summary>
		''' The owning entity, set once by the Aggregate property.
		''' </summary>
		Private _entity As BusinessEntity

		''' <summary>
		''' Bound to one entity for its whole life. FlushData on the entity drops this clause, and
		''' the Aggregate property then builds a new one.
		''' </summary>
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub	
	
		''' <summary>
		''' Nothing until TearOff is first read.
		''' </summary>
		Private _tearOff As TearOffAggregateParameter
		''' <summary>
		''' One TearOff object per clause, made on first use.
		''' </summary>
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				' Created once per clause and reused by the first read of every cached property.
				If _tearOff Is Nothing Then
					_tearOff = new TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

	End Class


	''' <summary>
	''' Created on first read and kept until FlushData drops it.
	''' </summary>
	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			' After FlushData sets _aggregateClause to Nothing, this branch builds a clause whose
			' cache fields are all empty.
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If

			Return _aggregateClause
		End Get
	End Property

	''' <summary>
	''' Instance state: each entity keeps its own aggregate clause, separate from its where clause.
	''' </summary>
	Private _aggregateClause As AggregateClause = Nothing
#End Region	

	''' <summary>
	''' Insert command. Every column is bound to the current row by CreateParameters, and then
	''' the key parameter is switched to output.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As System.Data.IDbCommand

		' A fresh command on each call. No connection or transaction is set in this method, so
		' whatever runs the command has to supply them.
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		' As a stored procedure command, the CommandText is a procedure name and its parameters
		' are matched by name, not by position.
		cmd.CommandType = CommandType.StoredProcedure
		' Uses the same bracketed prefix-plus-name form as the load methods.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_RegistroEvalucionEmpresasTransporteInsert]" 
		' Adds all 41 parameters as inputs bound to the current row version. The next step changes
		' only the key's direction.
		Me.CreateParameters(cmd)
	
		' The lookup below returns the parameter object held in cmd.Parameters itself, so changing
		' its direction changes the command. The Parameters.Consecutivo read there is used only
		' for its name and is never added.
		Dim p As SqlClient.SqlParameter
		' Found by its name, @Consecutivo. This must run after CreateParameters; before it,
		' the collection holds no such parameter and the lookup throws.
		p = cmd.Parameters(Parameters.Consecutivo.ParameterName)
		' As Output, whatever Consecutivo holds is not sent, and the procedure supplies the
		' key. SourceColumn is Consecutivo, so an adapter that maps output parameters writes
		' the returned key into that column of the saved row.
		p.Direction = ParameterDirection.Output


		' The returned command still sends the other 40 columns as inputs, so the insert procedure
		' must declare all of them besides the output key.
		Return cmd
	
	End Function

	''' <summary>
	''' Update command. All 41 columns are sent whether they changed or not, so the update
	''' procedure must accept every one of these parameters.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As System.Data.IDbCommand

		' Built fresh, like the insert command, with no connection set here.
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		' The update procedure name follows the same bracketed prefix rule.
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_RegistroEvalucionEmpresasTransporteUpdate]" 
		' Consecutivo goes in here as an ordinary input taken from the current row version,
		' like every other column. Nothing in this command sends the original version of any
		' column.
		Me.CreateParameters(cmd)
				
		' Nothing changes after CreateParameters, so all 41 parameters, the key included, are
		' inputs.
		Return cmd

	End Function

	''' <summary>
	''' Delete command. It does not call CreateParameters, so the delete procedure receives the
	''' key alone.
	''' </summary>
	Protected Overrides Function GetDeleteCommand() As System.Data.IDbCommand

		' A fresh command again. The delete never shares parameter objects with insert or update,
		' because each Parameters read builds a new SqlParameter.
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_RegistroEvalucionEmpresasTransporteDelete]" 

		' Only one parameter is sent, so any other parameter the delete procedure declares must
		' have a default or the call fails.
		Dim p As SqlClient.SqlParameter
		' A fresh @Consecutivo from Parameters, bound to the Consecutivo column of the row
		' being deleted.
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		' Binding the parameter to the key column is what ties the delete to a particular row when
		' a data adapter runs it.
		p.SourceColumn = ColumnNames.Consecutivo
		p.SourceVersion = DataRowVersion.Current

		Return cmd
	
	End Function

	''' <summary>
	''' Adds one parameter per column, each tied to its DataTable column. Stored procedure
	''' parameters bind by name, so order is free but every name must match the procedure. A
	''' column added to the table needs an entry here, in Parameters and in ColumnNames.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlClient.SqlCommand)
	
		' p is reused for every column. Each Add returns the parameter just added, so the two
		' lines after each Add set that column's binding.
		Dim p As SqlClient.SqlParameter
		' Parameters.Consecutivo returns a new SqlParameter on every read. That is what lets
		' insert, update and delete each get their own copy, since one SqlParameter cannot
		' belong to two commands' collections at once.
		p = cmd.Parameters.Add(Parameters.Consecutivo)
		' SourceColumn names the DataTable column the value is read from when the command runs
		' for a row.
		p.SourceColumn = ColumnNames.Consecutivo
		' Current means the values as they stand in the row, including unsaved edits, not the
		' values first loaded.
		p.SourceVersion = DataRowVersion.Current

		' A NULL Fecha in the row is sent as a database NULL, because a NULL column value in a
		' DataRow is DBNull and the adapter passes it on.
		p = cmd.Parameters.Add(Parameters.Fecha)
		p.SourceColumn = ColumnNames.Fecha
		p.SourceVersion = DataRowVersion.Current

		' Empresa, Realizo, Reviso, Aprobo and Coordinador are the only VarChar columns. Every
		' other parameter here is DateTime, Int or Decimal.
		p = cmd.Parameters.Add(Parameters.Empresa)
		p.SourceColumn = ColumnNames.Empresa
		p.SourceVersion = DataRowVersion.Current

		' Desde and Hasta are added one after the other but are independent inputs, each received
		' by name.
		p = cmd.Parameters.Add(Parameters.Desde)
		p.SourceColumn = ColumnNames.Desde
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Hasta)
		p.SourceColumn = ColumnNames.Hasta
		p.SourceVersion = DataRowVersion.Current

		' From here on, every parameter is Decimal except the four VarChar name columns at the
		' end.
		p = cmd.Parameters.Add(Parameters.ServicioPrestadosPeriodo)
		p.SourceColumn = ColumnNames.ServicioPrestadosPeriodo
		p.SourceVersion = DataRowVersion.Current

		' After-sales group: five parameters, in the same order as the properties.
		p = cmd.Parameters.Add(Parameters.PosVentaPuntajeAsignado)
		p.SourceColumn = ColumnNames.PosVentaPuntajeAsignado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PosVentaQuejasAtendidasSolucionadas)
		p.SourceColumn = ColumnNames.PosVentaQuejasAtendidasSolucionadas
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PosVentaQuejasNoSolucionadasContestadas)
		p.SourceColumn = ColumnNames.PosVentaQuejasNoSolucionadasContestadas
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PosVentaDemeritosTotales)
		p.SourceColumn = ColumnNames.PosVentaDemeritosTotales
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PosVentaPuntajeObtenido)
		p.SourceColumn = ColumnNames.PosVentaPuntajeObtenido
		p.SourceVersion = DataRowVersion.Current

		' Cumplimiento group: six parameters. They include @CumpliientoPuntateAsignado, which must
		' match the procedures' declaration character for character.
		p = cmd.Parameters.Add(Parameters.CumplimientoPrestadosPeriodo)
		p.SourceColumn = ColumnNames.CumplimientoPrestadosPeriodo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CumpliientoPuntateAsignado)
		p.SourceColumn = ColumnNames.CumpliientoPuntateAsignado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CumplimientoEnviosEntregadosTiempo)
		p.SourceColumn = ColumnNames.CumplimientoEnviosEntregadosTiempo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CumplimientoEnviosRetrasados)
		p.SourceColumn = ColumnNames.CumplimientoEnviosRetrasados
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CumplimientoDemeritosTotales)
		p.SourceColumn = ColumnNames.CumplimientoDemeritosTotales
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CumplimientoPuntajeObtenido)
		p.SourceColumn = ColumnNames.CumplimientoPuntajeObtenido
		p.SourceVersion = DataRowVersion.Current

		' Precio group: ten parameters, starting with the assigned score.
		p = cmd.Parameters.Add(Parameters.PrecioPuntajeAsignado)
		p.SourceColumn = ColumnNames.PrecioPuntajeAsignado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PrecioPrestadosPeriodo)
		p.SourceColumn = ColumnNames.PrecioPrestadosPeriodo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PrecioOrdenesIgualoMasBajoCompetencia)
		p.SourceColumn = ColumnNames.PrecioOrdenesIgualoMasBajoCompetencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PrecioOrdenes1a5MasAltoCompetencia)
		p.SourceColumn = ColumnNames.PrecioOrdenes1a5MasAltoCompetencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PrecioOrdenes6a10MasAltoCompetencia)
		p.SourceColumn = ColumnNames.PrecioOrdenes6a10MasAltoCompetencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PrecioOrdenes11a20MasAltoCompetencia)
		p.SourceColumn = ColumnNames.PrecioOrdenes11a20MasAltoCompetencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PrecioOrdenes21a50MasAltoCompetencia)
		p.SourceColumn = ColumnNames.PrecioOrdenes21a50MasAltoCompetencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PrecioOrdenes50MasAltoCompetencia)
		p.SourceColumn = ColumnNames.PrecioOrdenes50MasAltoCompetencia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PrecioDemeritosTotales)
		p.SourceColumn = ColumnNames.PrecioDemeritosTotales
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PrecioPuntajeObtenido)
		p.SourceColumn = ColumnNames.PrecioPuntajeObtenido
		p.SourceVersion = DataRowVersion.Current

		' CondicionesPago group: eight parameters.
		p = cmd.Parameters.Add(Parameters.CondicionesPagoPrestadosPeriodo)
		p.SourceColumn = ColumnNames.CondicionesPagoPrestadosPeriodo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CondicionesPagoPuntajeAsignado)
		p.SourceColumn = ColumnNames.CondicionesPagoPuntajeAsignado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CondicionesPagoOrdenesPagoa30dDiasoMas)
		p.SourceColumn = ColumnNames.CondicionesPagoOrdenesPagoa30dDiasoMas
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias)
		p.SourceColumn = ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia)
		p.SourceColumn = ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CondicionesPagoOrdenesExigiendoPagoContado)
		p.SourceColumn = ColumnNames.CondicionesPagoOrdenesExigiendoPagoContado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CondicionesPagoDemeritosTotales)
		p.SourceColumn = ColumnNames.CondicionesPagoDemeritosTotales
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CondicionesPagoPuntajeObtenido)
		p.SourceColumn = ColumnNames.CondicionesPagoPuntajeObtenido
		p.SourceVersion = DataRowVersion.Current

		' The two overall totals, sent as they stand in the row.
		p = cmd.Parameters.Add(Parameters.PuntajeTotalAsignado)
		p.SourceColumn = ColumnNames.PuntajeTotalAsignado
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.PuntajeTotalObtenido)
		p.SourceColumn = ColumnNames.PuntajeTotalObtenido
		p.SourceVersion = DataRowVersion.Current

		' The four VarChar 20 name columns close the list.
		p = cmd.Parameters.Add(Parameters.Realizo)
		p.SourceColumn = ColumnNames.Realizo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Reviso)
		p.SourceColumn = ColumnNames.Reviso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Aprobo)
		p.SourceColumn = ColumnNames.Aprobo
		p.SourceVersion = DataRowVersion.Current

		' Last binding. A column added after Coordinador needs its own three lines here.
		p = cmd.Parameters.Add(Parameters.Coordinador)
		p.SourceColumn = ColumnNames.Coordinador
		p.SourceVersion = DataRowVersion.Current

	End Sub

	#Region "Parameters"
	''' <summary>
	''' SQL parameter definitions, one per column. The class is Protected, so only this class,
	''' its nested classes and derived classes use it. Every property builds a new SqlParameter
	''' on each read, so changing a returned object never affects later commands.
	''' </summary>
	Protected class Parameters 
	
		''' <summary>
		''' Each read returns a new object, so two reads compared by reference are different objects
		''' even though their definitions match.
		''' </summary>
		Public Shared ReadOnly Property Consecutivo As SqlParameter
			Get
				' Size 0 for Int is ignored, since the type has a fixed length.
				Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Fecha As SqlParameter
			Get
				' DateTime parameters carry no size. The SqlDbType.DateTime range limits what
				' can be sent.
				Return New SqlParameter("@Fecha", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Empresa As SqlParameter
			Get
				' Size 20 caps what is sent: a longer Empresa is cut to 20 characters before
				' it reaches the server.
				Return New SqlParameter("@Empresa", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Desde As SqlParameter
			Get
				Return New SqlParameter("@Desde", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Hasta As SqlParameter
			Get
				Return New SqlParameter("@Hasta", SqlDbType.DateTime, 0)
			End Get
		End Property

		Public Shared ReadOnly Property ServicioPrestadosPeriodo As SqlParameter
			Get
				' Decimal parameters are defined with size 0 and no precision or scale here.
				' The same shape is used for every score, count and total.
				Return New SqlParameter("@ServicioPrestadosPeriodo", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' With precision and scale left at 0, SqlClient takes them from each value it sends, so
		''' 1.5 and 1.25 go out with different scales. The procedure's parameter types then decide
		''' what is stored.
		''' </summary>
		Public Shared ReadOnly Property PosVentaPuntajeAsignado As SqlParameter
			Get
				Return New SqlParameter("@PosVentaPuntajeAsignado", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PosVentaQuejasAtendidasSolucionadas As SqlParameter
			Get
				Return New SqlParameter("@PosVentaQuejasAtendidasSolucionadas", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PosVentaQuejasNoSolucionadasContestadas As SqlParameter
			Get
				Return New SqlParameter("@PosVentaQuejasNoSolucionadasContestadas", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PosVentaDemeritosTotales As SqlParameter
			Get
				Return New SqlParameter("@PosVentaDemeritosTotales", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PosVentaPuntajeObtenido As SqlParameter
			Get
				Return New SqlParameter("@PosVentaPuntajeObtenido", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CumplimientoPrestadosPeriodo As SqlParameter
			Get
				Return New SqlParameter("@CumplimientoPrestadosPeriodo", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CumpliientoPuntateAsignado As SqlParameter
			Get
				' Parameter name carries the same spelling as the column; the procedures must
				' declare @CumpliientoPuntateAsignado exactly.
				Return New SqlParameter("@CumpliientoPuntateAsignado", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CumplimientoEnviosEntregadosTiempo As SqlParameter
			Get
				Return New SqlParameter("@CumplimientoEnviosEntregadosTiempo", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CumplimientoEnviosRetrasados As SqlParameter
			Get
				Return New SqlParameter("@CumplimientoEnviosRetrasados", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CumplimientoDemeritosTotales As SqlParameter
			Get
				Return New SqlParameter("@CumplimientoDemeritosTotales", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CumplimientoPuntajeObtenido As SqlParameter
			Get
				Return New SqlParameter("@CumplimientoPuntajeObtenido", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PrecioPuntajeAsignado As SqlParameter
			Get
				Return New SqlParameter("@PrecioPuntajeAsignado", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PrecioPrestadosPeriodo As SqlParameter
			Get
				Return New SqlParameter("@PrecioPrestadosPeriodo", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' The band definitions, like every Decimal one here, differ only in name.
		''' </summary>
		Public Shared ReadOnly Property PrecioOrdenesIgualoMasBajoCompetencia As SqlParameter
			Get
				Return New SqlParameter("@PrecioOrdenesIgualoMasBajoCompetencia", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PrecioOrdenes1a5MasAltoCompetencia As SqlParameter
			Get
				Return New SqlParameter("@PrecioOrdenes1a5MasAltoCompetencia", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PrecioOrdenes6a10MasAltoCompetencia As SqlParameter
			Get
				Return New SqlParameter("@PrecioOrdenes6a10MasAltoCompetencia", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PrecioOrdenes11a20MasAltoCompetencia As SqlParameter
			Get
				Return New SqlParameter("@PrecioOrdenes11a20MasAltoCompetencia", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PrecioOrdenes21a50MasAltoCompetencia As SqlParameter
			Get
				Return New SqlParameter("@PrecioOrdenes21a50MasAltoCompetencia", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PrecioOrdenes50MasAltoCompetencia As SqlParameter
			Get
				Return New SqlParameter("@PrecioOrdenes50MasAltoCompetencia", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PrecioDemeritosTotales As SqlParameter
			Get
				Return New SqlParameter("@PrecioDemeritosTotales", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PrecioPuntajeObtenido As SqlParameter
			Get
				Return New SqlParameter("@PrecioPuntajeObtenido", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CondicionesPagoPrestadosPeriodo As SqlParameter
			Get
				Return New SqlParameter("@CondicionesPagoPrestadosPeriodo", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CondicionesPagoPuntajeAsignado As SqlParameter
			Get
				Return New SqlParameter("@CondicionesPagoPuntajeAsignado", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CondicionesPagoOrdenesPagoa30dDiasoMas As SqlParameter
			Get
				Return New SqlParameter("@CondicionesPagoOrdenesPagoa30dDiasoMas", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CondicionesPagoOrdenesExigiendoPagoaMenos30Dias As SqlParameter
			Get
				Return New SqlParameter("@CondicionesPagoOrdenesExigiendoPagoaMenos30Dias", SqlDbType.Decimal, 0)
			End Get
		End Property

		''' <summary>
		''' The longest parameter name in the class: the column name with @ in front.
		''' </summary>
		Public Shared ReadOnly Property CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia As SqlParameter
			Get
				Return New SqlParameter("@CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CondicionesPagoOrdenesExigiendoPagoContado As SqlParameter
			Get
				Return New SqlParameter("@CondicionesPagoOrdenesExigiendoPagoContado", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CondicionesPagoDemeritosTotales As SqlParameter
			Get
				Return New SqlParameter("@CondicionesPagoDemeritosTotales", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property CondicionesPagoPuntajeObtenido As SqlParameter
			Get
				Return New SqlParameter("@CondicionesPagoPuntajeObtenido", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PuntajeTotalAsignado As SqlParameter
			Get
				Return New SqlParameter("@PuntajeTotalAsignado", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property PuntajeTotalObtenido As SqlParameter
			Get
				Return New SqlParameter("@PuntajeTotalObtenido", SqlDbType.Decimal, 0)
			End Get
		End Property

		Public Shared ReadOnly Property Realizo As SqlParameter
			Get
				' Realizo, Reviso, Aprobo and Coordinador share Empresa's VarChar size of 20.
				Return New SqlParameter("@Realizo", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Reviso As SqlParameter
			Get
				Return New SqlParameter("@Reviso", SqlDbType.VarChar, 20)
			End Get
		End Property

		Public Shared ReadOnly Property Aprobo As SqlParameter
			Get
				Return New SqlParameter("@Aprobo", SqlDbType.VarChar, 20)
			End Get
		End Property

		''' <summary>
		''' Last parameter definition. CreateParameters also adds it last.
		''' </summary>
		Public Shared ReadOnly Property Coordinador As SqlParameter
			Get
				Return New SqlParameter("@Coordinador", SqlDbType.VarChar, 20)
			End Get
		End Property

	End Class
	#End Region	

	#Region "ColumnNames"
	''' <summary>
	''' Column names as used by the DataTable and the database. They key the typed getters and
	''' setters, SourceColumn and the where and aggregate parameters, so a renamed column must
	''' change here first.
	''' </summary>
	Public class ColumnNames
	
		''' <summary>
		''' Const values are compiled into the code that uses them, so each constant's text must
		''' match both the DataTable column and the database column exactly.
		''' </summary>
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Empresa As String = "Empresa"
		Public Const Desde As String = "Desde"
		Public Const Hasta As String = "Hasta"
		Public Const ServicioPrestadosPeriodo As String = "ServicioPrestadosPeriodo"
		Public Const PosVentaPuntajeAsignado As String = "PosVentaPuntajeAsignado"
		Public Const PosVentaQuejasAtendidasSolucionadas As String = "PosVentaQuejasAtendidasSolucionadas"
		Public Const PosVentaQuejasNoSolucionadasContestadas As String = "PosVentaQuejasNoSolucionadasContestadas"
		Public Const PosVentaDemeritosTotales As String = "PosVentaDemeritosTotales"
		Public Const PosVentaPuntajeObtenido As String = "PosVentaPuntajeObtenido"
		Public Const CumplimientoPrestadosPeriodo As String = "CumplimientoPrestadosPeriodo"
		''' <summary>
		''' PropertyNames and Parameters copy this same text.
		''' </summary>
		Public Const CumpliientoPuntateAsignado As String = "CumpliientoPuntateAsignado"
		Public Const CumplimientoEnviosEntregadosTiempo As String = "CumplimientoEnviosEntregadosTiempo"
		Public Const CumplimientoEnviosRetrasados As String = "CumplimientoEnviosRetrasados"
		Public Const CumplimientoDemeritosTotales As String = "CumplimientoDemeritosTotales"
		Public Const CumplimientoPuntajeObtenido As String = "CumplimientoPuntajeObtenido"
		Public Const PrecioPuntajeAsignado As String = "PrecioPuntajeAsignado"
		Public Const PrecioPrestadosPeriodo As String = "PrecioPrestadosPeriodo"
		Public Const PrecioOrdenesIgualoMasBajoCompetencia As String = "PrecioOrdenesIgualoMasBajoCompetencia"
		Public Const PrecioOrdenes1a5MasAltoCompetencia As String = "PrecioOrdenes1a5MasAltoCompetencia"
		Public Const PrecioOrdenes6a10MasAltoCompetencia As String = "PrecioOrdenes6a10MasAltoCompetencia"
		Public Const PrecioOrdenes11a20MasAltoCompetencia As String = "PrecioOrdenes11a20MasAltoCompetencia"
		Public Const PrecioOrdenes21a50MasAltoCompetencia As String = "PrecioOrdenes21a50MasAltoCompetencia"
		Public Const PrecioOrdenes50MasAltoCompetencia As String = "PrecioOrdenes50MasAltoCompetencia"
		Public Const PrecioDemeritosTotales As String = "PrecioDemeritosTotales"
		Public Const PrecioPuntajeObtenido As String = "PrecioPuntajeObtenido"
		Public Const CondicionesPagoPrestadosPeriodo As String = "CondicionesPagoPrestadosPeriodo"
		Public Const CondicionesPagoPuntajeAsignado As String = "CondicionesPagoPuntajeAsignado"
		Public Const CondicionesPagoOrdenesPagoa30dDiasoMas As String = "CondicionesPagoOrdenesPagoa30dDiasoMas"
		Public Const CondicionesPagoOrdenesExigiendoPagoaMenos30Dias As String = "CondicionesPagoOrdenesExigiendoPagoaMenos30Dias"
		Public Const CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia As String = "CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia"
		Public Const CondicionesPagoOrdenesExigiendoPagoContado As String = "CondicionesPagoOrdenesExigiendoPagoContado"
		Public Const CondicionesPagoDemeritosTotales As String = "CondicionesPagoDemeritosTotales"
		Public Const CondicionesPagoPuntajeObtenido As String = "CondicionesPagoPuntajeObtenido"
		Public Const PuntajeTotalAsignado As String = "PuntajeTotalAsignado"
		Public Const PuntajeTotalObtenido As String = "PuntajeTotalObtenido"
		Public Const Realizo As String = "Realizo"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		''' <summary>
		''' Last constant. Each of the two name maps below holds one entry per constant in this
		''' class.
		''' </summary>
		Public Const Coordinador As String = "Coordinador"

		''' <summary>
		''' Built on the first call and then shared by every instance, so the map is filled once
		''' per process.
		''' </summary>
		Shared Private ht as Hashtable = Nothing
		''' <summary>
		''' Maps a column name to its property name. Every column currently maps to a property
		''' of the same spelling. An unknown name, or one differing only in case, returns
		''' Nothing: a default Hashtable compares keys case-sensitively, and CStr(Nothing) is
		''' Nothing.
		''' </summary>
		Public Shared Function ToPropertyName(byval columnName as String) As String
		
			' Filled on first use. Each later call is a single lookup.
			If ht Is Nothing Then
				' Runs only on the first call. The 41 assignments below execute once, and ht then
				' stays filled for the life of the process.
				ht = new Hashtable
			
				' The unqualified name on the left resolves to this class's own constant, and the
				' right side is the same constant, so each key and its value are equal strings.
				ht(Consecutivo) = ColumnNames.Consecutivo
				ht(Fecha) = ColumnNames.Fecha
				ht(Empresa) = ColumnNames.Empresa
				ht(Desde) = ColumnNames.Desde
				ht(Hasta) = ColumnNames.Hasta
				ht(ServicioPrestadosPeriodo) = ColumnNames.ServicioPrestadosPeriodo
				ht(PosVentaPuntajeAsignado) = ColumnNames.PosVentaPuntajeAsignado
				ht(PosVentaQuejasAtendidasSolucionadas) = ColumnNames.PosVentaQuejasAtendidasSolucionadas
				ht(PosVentaQuejasNoSolucionadasContestadas) = ColumnNames.PosVentaQuejasNoSolucionadasContestadas
				ht(PosVentaDemeritosTotales) = ColumnNames.PosVentaDemeritosTotales
				ht(PosVentaPuntajeObtenido) = ColumnNames.PosVentaPuntajeObtenido
				ht(CumplimientoPrestadosPeriodo) = ColumnNames.CumplimientoPrestadosPeriodo
				ht(CumpliientoPuntateAsignado) = ColumnNames.CumpliientoPuntateAsignado
				ht(CumplimientoEnviosEntregadosTiempo) = ColumnNames.CumplimientoEnviosEntregadosTiempo
				ht(CumplimientoEnviosRetrasados) = ColumnNames.CumplimientoEnviosRetrasados
				ht(CumplimientoDemeritosTotales) = ColumnNames.CumplimientoDemeritosTotales
				ht(CumplimientoPuntajeObtenido) = ColumnNames.CumplimientoPuntajeObtenido
				ht(PrecioPuntajeAsignado) = ColumnNames.PrecioPuntajeAsignado
				ht(PrecioPrestadosPeriodo) = ColumnNames.PrecioPrestadosPeriodo
				ht(PrecioOrdenesIgualoMasBajoCompetencia) = ColumnNames.PrecioOrdenesIgualoMasBajoCompetencia
				ht(PrecioOrdenes1a5MasAltoCompetencia) = ColumnNames.PrecioOrdenes1a5MasAltoCompetencia
				ht(PrecioOrdenes6a10MasAltoCompetencia) = ColumnNames.PrecioOrdenes6a10MasAltoCompetencia
				ht(PrecioOrdenes11a20MasAltoCompetencia) = ColumnNames.PrecioOrdenes11a20MasAltoCompetencia
				ht(PrecioOrdenes21a50MasAltoCompetencia) = ColumnNames.PrecioOrdenes21a50MasAltoCompetencia
				ht(PrecioOrdenes50MasAltoCompetencia) = ColumnNames.PrecioOrdenes50MasAltoCompetencia
				ht(PrecioDemeritosTotales) = ColumnNames.PrecioDemeritosTotales
				ht(PrecioPuntajeObtenido) = ColumnNames.PrecioPuntajeObtenido
				ht(CondicionesPagoPrestadosPeriodo) = ColumnNames.CondicionesPagoPrestadosPeriodo
				ht(CondicionesPagoPuntajeAsignado) = ColumnNames.CondicionesPagoPuntajeAsignado
				ht(CondicionesPagoOrdenesPagoa30dDiasoMas) = ColumnNames.CondicionesPagoOrdenesPagoa30dDiasoMas
				ht(CondicionesPagoOrdenesExigiendoPagoaMenos30Dias) = ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias
				ht(CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia) = ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia
				ht(CondicionesPagoOrdenesExigiendoPagoContado) = ColumnNames.CondicionesPagoOrdenesExigiendoPagoContado
				ht(CondicionesPagoDemeritosTotales) = ColumnNames.CondicionesPagoDemeritosTotales
				ht(CondicionesPagoPuntajeObtenido) = ColumnNames.CondicionesPagoPuntajeObtenido
				ht(PuntajeTotalAsignado) = ColumnNames.PuntajeTotalAsignado
				ht(PuntajeTotalObtenido) = ColumnNames.PuntajeTotalObtenido
				ht(Realizo) = ColumnNames.Realizo
				ht(Reviso) = ColumnNames.Reviso
				ht(Aprobo) = ColumnNames.Aprobo
				' Coordinador is the last entry, so the map holds 41 keys. A Nothing columnName
				' throws at the lookup after this block, because a Hashtable rejects a null key.
				ht(Coordinador) = ColumnNames.Coordinador

			End If
			
			' Returns the stored string for the key, or Nothing when the name is not a column
			' of this table.
			Return CStr(ht(columnName))
			
		End Function

	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' Property names as strings, for code that reaches properties by name. Each constant
	''' currently equals its ColumnNames constant, but the two lists are kept separately and
	''' must both change when a property or column is renamed.
	''' </summary>
	Public class PropertyNames
	
		''' <summary>
		''' Has the same text as ColumnNames.Consecutivo today, but the two are separate
		''' declarations, so changing one leaves the other as it was.
		''' </summary>
		Public Const Consecutivo As String = "Consecutivo"
		Public Const Fecha As String = "Fecha"
		Public Const Empresa As String = "Empresa"
		Public Const Desde As String = "Desde"
		Public Const Hasta As String = "Hasta"
		Public Const ServicioPrestadosPeriodo As String = "ServicioPrestadosPeriodo"
		Public Const PosVentaPuntajeAsignado As String = "PosVentaPuntajeAsignado"
		Public Const PosVentaQuejasAtendidasSolucionadas As String = "PosVentaQuejasAtendidasSolucionadas"
		Public Const PosVentaQuejasNoSolucionadasContestadas As String = "PosVentaQuejasNoSolucionadasContestadas"
		Public Const PosVentaDemeritosTotales As String = "PosVentaDemeritosTotales"
		Public Const PosVentaPuntajeObtenido As String = "PosVentaPuntajeObtenido"
		Public Const CumplimientoPrestadosPeriodo As String = "CumplimientoPrestadosPeriodo"
		Public Const CumpliientoPuntateAsignado As String = "CumpliientoPuntateAsignado"
		Public Const CumplimientoEnviosEntregadosTiempo As String = "CumplimientoEnviosEntregadosTiempo"
		Public Const CumplimientoEnviosRetrasados As String = "CumplimientoEnviosRetrasados"
		Public Const CumplimientoDemeritosTotales As String = "CumplimientoDemeritosTotales"
		Public Const CumplimientoPuntajeObtenido As String = "CumplimientoPuntajeObtenido"
		Public Const PrecioPuntajeAsignado As String = "PrecioPuntajeAsignado"
		Public Const PrecioPrestadosPeriodo As String = "PrecioPrestadosPeriodo"
		Public Const PrecioOrdenesIgualoMasBajoCompetencia As String = "PrecioOrdenesIgualoMasBajoCompetencia"
		Public Const PrecioOrdenes1a5MasAltoCompetencia As String = "PrecioOrdenes1a5MasAltoCompetencia"
		Public Const PrecioOrdenes6a10MasAltoCompetencia As String = "PrecioOrdenes6a10MasAltoCompetencia"
		Public Const PrecioOrdenes11a20MasAltoCompetencia As String = "PrecioOrdenes11a20MasAltoCompetencia"
		Public Const PrecioOrdenes21a50MasAltoCompetencia As String = "PrecioOrdenes21a50MasAltoCompetencia"
		Public Const PrecioOrdenes50MasAltoCompetencia As String = "PrecioOrdenes50MasAltoCompetencia"
		Public Const PrecioDemeritosTotales As String = "PrecioDemeritosTotales"
		Public Const PrecioPuntajeObtenido As String = "PrecioPuntajeObtenido"
		Public Const CondicionesPagoPrestadosPeriodo As String = "CondicionesPagoPrestadosPeriodo"
		Public Const CondicionesPagoPuntajeAsignado As String = "CondicionesPagoPuntajeAsignado"
		Public Const CondicionesPagoOrdenesPagoa30dDiasoMas As String = "CondicionesPagoOrdenesPagoa30dDiasoMas"
		Public Const CondicionesPagoOrdenesExigiendoPagoaMenos30Dias As String = "CondicionesPagoOrdenesExigiendoPagoaMenos30Dias"
		Public Const CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia As String = "CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia"
		Public Const CondicionesPagoOrdenesExigiendoPagoContado As String = "CondicionesPagoOrdenesExigiendoPagoContado"
		Public Const CondicionesPagoDemeritosTotales As String = "CondicionesPagoDemeritosTotales"
		Public Const CondicionesPagoPuntajeObtenido As String = "CondicionesPagoPuntajeObtenido"
		Public Const PuntajeTotalAsignado As String = "PuntajeTotalAsignado"
		Public Const PuntajeTotalObtenido As String = "PuntajeTotalObtenido"
		Public Const Realizo As String = "Realizo"
		Public Const Reviso As String = "Reviso"
		Public Const Aprobo As String = "Aprobo"
		''' <summary>
		''' Last property-name constant. ToColumnName below maps every one of them.
		''' </summary>
		Public Const Coordinador As String = "Coordinador"

		''' <summary>
		''' Separate from the ColumnNames map and built independently on the first call to
		''' ToColumnName.
		''' </summary>
		Shared Private ht as Hashtable = Nothing

		''' <summary>
		''' Inverse of ColumnNames.ToPropertyName. An unknown or differently cased property name
		''' returns Nothing.
		''' </summary>
		Public Shared Function ToColumnName(byval propertyName as String) As String
		
			' Filled once, on the first call. This ht is a different field from ColumnNames.ht, so
			' each map is built on its own first use.
			If ht Is Nothing Then
				ht = new Hashtable
			
				' The left side resolves to PropertyNames.Consecutivo because this class's own
				' constant comes first. The right side is qualified so that it reaches
				' ColumnNames.
				ht(Consecutivo) = _RegistroEvalucionEmpresasTransporte.ColumnNames.Consecutivo
				ht(Fecha) = _RegistroEvalucionEmpresasTransporte.ColumnNames.Fecha
				ht(Empresa) = _RegistroEvalucionEmpresasTransporte.ColumnNames.Empresa
				ht(Desde) = _RegistroEvalucionEmpresasTransporte.ColumnNames.Desde
				ht(Hasta) = _RegistroEvalucionEmpresasTransporte.ColumnNames.Hasta
				ht(ServicioPrestadosPeriodo) = _RegistroEvalucionEmpresasTransporte.ColumnNames.ServicioPrestadosPeriodo
				ht(PosVentaPuntajeAsignado) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PosVentaPuntajeAsignado
				ht(PosVentaQuejasAtendidasSolucionadas) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PosVentaQuejasAtendidasSolucionadas
				ht(PosVentaQuejasNoSolucionadasContestadas) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PosVentaQuejasNoSolucionadasContestadas
				ht(PosVentaDemeritosTotales) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PosVentaDemeritosTotales
				ht(PosVentaPuntajeObtenido) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PosVentaPuntajeObtenido
				ht(CumplimientoPrestadosPeriodo) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CumplimientoPrestadosPeriodo
				ht(CumpliientoPuntateAsignado) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CumpliientoPuntateAsignado
				ht(CumplimientoEnviosEntregadosTiempo) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CumplimientoEnviosEntregadosTiempo
				ht(CumplimientoEnviosRetrasados) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CumplimientoEnviosRetrasados
				ht(CumplimientoDemeritosTotales) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CumplimientoDemeritosTotales
				ht(CumplimientoPuntajeObtenido) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CumplimientoPuntajeObtenido
				ht(PrecioPuntajeAsignado) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PrecioPuntajeAsignado
				ht(PrecioPrestadosPeriodo) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PrecioPrestadosPeriodo
				ht(PrecioOrdenesIgualoMasBajoCompetencia) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PrecioOrdenesIgualoMasBajoCompetencia
				ht(PrecioOrdenes1a5MasAltoCompetencia) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PrecioOrdenes1a5MasAltoCompetencia
				ht(PrecioOrdenes6a10MasAltoCompetencia) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PrecioOrdenes6a10MasAltoCompetencia
				ht(PrecioOrdenes11a20MasAltoCompetencia) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PrecioOrdenes11a20MasAltoCompetencia
				ht(PrecioOrdenes21a50MasAltoCompetencia) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PrecioOrdenes21a50MasAltoCompetencia
				ht(PrecioOrdenes50MasAltoCompetencia) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PrecioOrdenes50MasAltoCompetencia
				ht(PrecioDemeritosTotales) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PrecioDemeritosTotales
				ht(PrecioPuntajeObtenido) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PrecioPuntajeObtenido
				ht(CondicionesPagoPrestadosPeriodo) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CondicionesPagoPrestadosPeriodo
				ht(CondicionesPagoPuntajeAsignado) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CondicionesPagoPuntajeAsignado
				ht(CondicionesPagoOrdenesPagoa30dDiasoMas) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CondicionesPagoOrdenesPagoa30dDiasoMas
				ht(CondicionesPagoOrdenesExigiendoPagoaMenos30Dias) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos30Dias
				ht(CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia
				ht(CondicionesPagoOrdenesExigiendoPagoContado) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CondicionesPagoOrdenesExigiendoPagoContado
				ht(CondicionesPagoDemeritosTotales) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CondicionesPagoDemeritosTotales
				ht(CondicionesPagoPuntajeObtenido) = _RegistroEvalucionEmpresasTransporte.ColumnNames.CondicionesPagoPuntajeObtenido
				ht(PuntajeTotalAsignado) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PuntajeTotalAsignado
				ht(PuntajeTotalObtenido) = _RegistroEvalucionEmpresasTransporte.ColumnNames.PuntajeTotalObtenido
				ht(Realizo) = _RegistroEvalucionEmpresasTransporte.ColumnNames.Realizo
				ht(Reviso) = _RegistroEvalucionEmpresasTransporte.ColumnNames.Reviso
				ht(Aprobo) = _RegistroEvalucionEmpresasTransporte.ColumnNames.Aprobo
				' After this last entry the map holds 41 keys. A Nothing propertyName still throws
				' at the lookup, because a Hashtable rejects a null key.
				ht(Coordinador) = _RegistroEvalucionEmpresasTransporte.ColumnNames.Coordinador

			End If
			
			' Returns Nothing rather than raising an error for a name missing from the map.
			Return CStr(ht(propertyName))
			
		End Function

	End Class
	#End Region	
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the s_ string accessors, each the column's property name prefixed with s_. The
	''' compiler does not check these strings, so renaming an s_ property means editing its
	''' constant here too.
	''' </summary>
	Public class StringPropertyNames
	
		''' <summary>
		''' Each value is "s_" plus the matching PropertyNames text; for example,
		''' PropertyNames.Fecha is "Fecha" and this class's Fecha is "s_Fecha".
		''' </summary>
		Public Const Consecutivo As String = "s_Consecutivo"
		Public Const Fecha As String = "s_Fecha"
		Public Const Empresa As String = "s_Empresa"
		Public Const Desde As String = "s_Desde"
		Public Const Hasta As String = "s_Hasta"
		Public Const ServicioPrestadosPeriodo As String = "s_ServicioPrestadosPeriodo"
		Public Const PosVentaPuntajeAsignado As String = "s_PosVentaPuntajeAsignado"
		Public Const PosVentaQuejasAtendidasSolucionadas As String = "s_PosVentaQuejasAtendidasSolucionadas"
		Public Const PosVentaQuejasNoSolucionadasContestadas As String = "s_PosVentaQuejasNoSolucionadasContestadas"
		Public Const PosVentaDemeritosTotales As String = "s_PosVentaDemeritosTotales"
		Public Const PosVentaPuntajeObtenido As String = "s_PosVentaPuntajeObtenido"
		Public Const CumplimientoPrestadosPeriodo As String = "s_CumplimientoPrestadosPeriodo"
		''' <summary>
		''' Keeps the same spelling as the s_CumpliientoPuntateAsignado property; the two must
		''' match for lookups by name.
		''' </summary>
		Public Const CumpliientoPuntateAsignado As String = "s_CumpliientoPuntateAsignado"
		Public Const CumplimientoEnviosEntregadosTiempo As String = "s_CumplimientoEnviosEntregadosTiempo"
		Public Const CumplimientoEnviosRetrasados As String = "s_CumplimientoEnviosRetrasados"
		Public Const CumplimientoDemeritosTotales As String = "s_CumplimientoDemeritosTotales"
		Public Const CumplimientoPuntajeObtenido As String = "s_CumplimientoPuntajeObtenido"
		Public Const PrecioPuntajeAsignado As String = "s_PrecioPuntajeAsignado"
		Public Const PrecioPrestadosPeriodo As String = "s_PrecioPrestadosPeriodo"
		Public Const PrecioOrdenesIgualoMasBajoCompetencia As String = "s_PrecioOrdenesIgualoMasBajoCompetencia"
		Public Const PrecioOrdenes1a5MasAltoCompetencia As String = "s_PrecioOrdenes1a5MasAltoCompetencia"
		Public Const PrecioOrdenes6a10MasAltoCompetencia As String = "s_PrecioOrdenes6a10MasAltoCompetencia"
		Public Const PrecioOrdenes11a20MasAltoCompetencia As String = "s_PrecioOrdenes11a20MasAltoCompetencia"
		Public Const PrecioOrdenes21a50MasAltoCompetencia As String = "s_PrecioOrdenes21a50MasAltoCompetencia"
		Public Const PrecioOrdenes50MasAltoCompetencia As String = "s_PrecioOrdenes50MasAltoCompetencia"
		Public Const PrecioDemeritosTotales As String = "s_PrecioDemeritosTotales"
		Public Const PrecioPuntajeObtenido As String = "s_PrecioPuntajeObtenido"
		Public Const CondicionesPagoPrestadosPeriodo As String = "s_CondicionesPagoPrestadosPeriodo"
		Public Const CondicionesPagoPuntajeAsignado As String = "s_CondicionesPagoPuntajeAsignado"
		Public Const CondicionesPagoOrdenesPagoa30dDiasoMas As String = "s_CondicionesPagoOrdenesPagoa30dDiasoMas"
		Public Const CondicionesPagoOrdenesExigiendoPagoaMenos30Dias As String = "s_CondicionesPagoOrdenesExigiendoPagoaMenos30Dias"
		Public Const CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia As String = "s_CondicionesPagoOrdenesExigiendoPagoaMenos15DiasAlgunaGarantia"
		Public Const CondicionesPagoOrdenesExigiendoPagoContado As String = "s_CondicionesPagoOrdenesExigiendoPagoContado"
		Public Const CondicionesPagoDemeritosTotales As String = "s_CondicionesPagoDemeritosTotales"
		Public Const CondicionesPagoPuntajeObtenido As String = "s_CondicionesPagoPuntajeObtenido"
		Public Const PuntajeTotalAsignado As String = "s_PuntajeTotalAsignado"
		Public Const PuntajeTotalObtenido As String = "s_PuntajeTotalObtenido"
		Public Const Realizo As String = "s_Realizo"
		Public Const Reviso As String = "s_Reviso"
		Public Const Aprobo As String = "s_Aprobo"
		''' <summary>
		''' Last constant. Unlike ColumnNames and PropertyNames, this class has no map from its
		''' names back to columns.
		''' </summary>
		Public Const Coordinador As String = "s_Coordinador"

	End Class
	#End Region		

End Class
#End Region
