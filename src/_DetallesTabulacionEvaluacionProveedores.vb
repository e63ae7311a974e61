' Maps one database table's seven columns onto a dOOdads SqlClientEntity: typed properties and
' null-aware string properties read and write the current row through the base class, and two
' loaders fill the entity from stored procedures. The Where and Aggregate properties lazily create
' clause objects whose column properties register new parameters on the entity's Query as soon as
' they are read, so reading a clause property itself builds the query. Saving goes through the
' insert, update and delete command builders, which bind stored procedure parameters to row
' columns by name. FlushData discards both cached clause objects together with the data, so later
' queries start without cached parameters.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so only a subclass is instantiated; the constructor here sets the query
''' source and mapping name, and every data access goes through the SqlClientEntity base.
''' </summary>
Public MustInherit Class _DetallesTabulacionEvaluacionProveedores
    Inherits SqlClientEntity

#Region "Where Clause"
    ''' <summary>
    ''' Keeps one cached WhereParameter per column; the first read of a column property creates it
    ''' through the tear-off and adds it to the entity's Query, so merely reading Where.Nit already
    ''' adds an Equal condition on Nit, even before a value is assigned.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Unlike the cached properties of WhereClause, every read here builds and registers a
        ''' fresh WhereParameter, so reading TearOff.Nit twice adds two separate Nit conditions;
        ''' this is the route for filtering one column more than once.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
		    Public ReadOnly Property Id() As WhereParameter
			    Get
				    ' Equal is the starting operand; Parameters.Id returns a new SqlParameter on
				    ' each call, so no two conditions share a parameter object.
				    Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
				    ' Registration is a side effect of the getter itself; the caller only fills in
				    ' the returned object and never adds it to the query.
				    Me._clause._entity.Query.AddWhereParemeter(where)
				    Return where
			    End Get
		    End Property

		    Public ReadOnly Property Consecutivo() As WhereParameter
			    Get
				    Dim where As WhereParameter = New WhereParameter(ColumnNames.Consecutivo, Parameters.Consecutivo, WhereParameter.Operand.Equal)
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

		    Public ReadOnly Property Empresa() As WhereParameter
			    Get
				    Dim where As WhereParameter = New WhereParameter(ColumnNames.Empresa, Parameters.Empresa, WhereParameter.Operand.Equal)
				    Me._clause._entity.Query.AddWhereParemeter(where)
				    Return where
			    End Get
		    End Property

		    Public ReadOnly Property FechaUltimaEvaluacion() As WhereParameter
			    Get
				    Dim where As WhereParameter = New WhereParameter(ColumnNames.FechaUltimaEvaluacion, Parameters.FechaUltimaEvaluacion, WhereParameter.Operand.Equal)
				    Me._clause._entity.Query.AddWhereParemeter(where)
				    Return where
			    End Get
		    End Property

		    Public ReadOnly Property Porcentaje() As WhereParameter
			    Get
				    Dim where As WhereParameter = New WhereParameter(ColumnNames.Porcentaje, Parameters.Porcentaje, WhereParameter.Operand.Equal)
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


		    ''' <summary>
		    ''' Back reference used only to reach the clause's private _entity field, which the
		    ''' nested class can read because it sits inside WhereClause.
		    ''' </summary>
		    Private _clause As WhereClause
        End Class
#End Region
		
	    ''' <summary>
	    ''' The first read adds a condition through TearOff.Id; later reads return the same object
	    ''' and add nothing more, until WhereClauseReset sets the slot back to Nothing.
	    ''' </summary>
	    Public ReadOnly Property Id() As WhereParameter 
		    Get
			    If _Id_W Is Nothing Then
				    _Id_W = TearOff.Id
			    End If
			    Return _Id_W
		    End Get
	    End Property

	    Public ReadOnly Property Consecutivo() As WhereParameter 
		    Get
			    If _Consecutivo_W Is Nothing Then
				    _Consecutivo_W = TearOff.Consecutivo
			    End If
			    Return _Consecutivo_W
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

	    Public ReadOnly Property Empresa() As WhereParameter 
		    Get
			    If _Empresa_W Is Nothing Then
				    _Empresa_W = TearOff.Empresa
			    End If
			    Return _Empresa_W
		    End Get
	    End Property

	    Public ReadOnly Property FechaUltimaEvaluacion() As WhereParameter 
		    Get
			    If _FechaUltimaEvaluacion_W Is Nothing Then
				    _FechaUltimaEvaluacion_W = TearOff.FechaUltimaEvaluacion
			    End If
			    Return _FechaUltimaEvaluacion_W
		    End Get
	    End Property

	    Public ReadOnly Property Porcentaje() As WhereParameter 
		    Get
			    If _Porcentaje_W Is Nothing Then
				    _Porcentaje_W = TearOff.Porcentaje
			    End If
			    Return _Porcentaje_W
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

	    ''' <summary>
	    ''' One slot per column; Nothing means that column has added no condition since the last
	    ''' reset.
	    ''' </summary>
	    Private _Id_W As WhereParameter = Nothing
	    Private _Consecutivo_W As WhereParameter = Nothing
	    Private _Nit_W As WhereParameter = Nothing
	    Private _Empresa_W As WhereParameter = Nothing
	    Private _FechaUltimaEvaluacion_W As WhereParameter = Nothing
	    Private _Porcentaje_W As WhereParameter = Nothing
	    Private _Observaciones_W As WhereParameter = Nothing

        ''' <summary>
        ''' Both halves are needed: clearing only the slots would leave the old conditions in the
        ''' query, and flushing only the query would leave cached objects that the next read returns
        ''' without adding them again, so that filter would be missing from the query.
        ''' </summary>
        Public Sub WhereClauseReset()
		
		    _Id_W = Nothing
		    _Consecutivo_W = Nothing
		    _Nit_W = Nothing
		    _Empresa_W = Nothing
		    _FechaUltimaEvaluacion_W = Nothing
		    _Porcentaje_W = Nothing
		    _Observaciones_W = Nothing
            Me._entity.Query.FlushWhereParameters()
		
        End Sub
	
        Private _entity As BusinessEntity
        ''' <summary>
        ''' The entity passed here owns the Query that receives every parameter created through this
        ''' clause.
        ''' </summary>
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        Private _tearOff As TearOffWhereParameter = Nothing
        ''' <summary>
        ''' The tear-off is created once per clause and reused, and it holds no per-column state of
        ''' its own.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = New TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property 
		
    End Class
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Built like WhereClause but for AggregateParameter: one cached parameter per column, created
    ''' on first read and added to the Query through AddAggregateParameter.
    ''' </summary>
    Public Class AggregateClause

#Region "AggregateParameter TearOff's"
		''' <summary>
		''' Each read builds and registers a new AggregateParameter, so one column can take part in
		''' more than one aggregate; the cached properties of AggregateClause return a single
		''' instance instead.
		''' </summary>
		Public Class TearOffAggregateParameter

			Public Sub New(ByVal clause As AggregateClause)
				Me._clause = clause
			End Sub
		
				Public ReadOnly Property Id() As AggregateParameter
					Get
						' No operand is passed here, unlike the where parameters; only the column
						' name and a fresh SqlParameter are given.
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Consecutivo() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Consecutivo, Parameters.Consecutivo)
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

				Public ReadOnly Property Empresa() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Empresa, Parameters.Empresa)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property FechaUltimaEvaluacion() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FechaUltimaEvaluacion, Parameters.FechaUltimaEvaluacion)
						Me._clause._entity.Query.AddAggregateParameter(where)
						Return where
					End Get
				End Property

				Public ReadOnly Property Porcentaje() As AggregateParameter
					Get
						Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Porcentaje, Parameters.Porcentaje)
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


			Private _clause As AggregateClause
		End Class
#End Region	
		
		''' <summary>
		''' Lazy and cached like the where properties: only the first read since the last
		''' AggregateClauseReset adds a parameter to the Query.
		''' </summary>
		Public ReadOnly Property Id() As AggregateParameter 
			Get
				If _Id_W Is Nothing Then
					_Id_W = TearOff.Id
				End If
				Return _Id_W
			End Get
		End Property

		Public ReadOnly Property Consecutivo() As AggregateParameter 
			Get
				If _Consecutivo_W Is Nothing Then
					_Consecutivo_W = TearOff.Consecutivo
				End If
				Return _Consecutivo_W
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

		Public ReadOnly Property Empresa() As AggregateParameter 
			Get
				If _Empresa_W Is Nothing Then
					_Empresa_W = TearOff.Empresa
				End If
				Return _Empresa_W
			End Get
		End Property

		Public ReadOnly Property FechaUltimaEvaluacion() As AggregateParameter 
			Get
				If _FechaUltimaEvaluacion_W Is Nothing Then
					_FechaUltimaEvaluacion_W = TearOff.FechaUltimaEvaluacion
				End If
				Return _FechaUltimaEvaluacion_W
			End Get
		End Property

		Public ReadOnly Property Porcentaje() As AggregateParameter 
			Get
				If _Porcentaje_W Is Nothing Then
					_Porcentaje_W = TearOff.Porcentaje
				End If
				Return _Porcentaje_W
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

		Private _Id_W As AggregateParameter = Nothing
		Private _Consecutivo_W As AggregateParameter = Nothing
		Private _Nit_W As AggregateParameter = Nothing
		Private _Empresa_W As AggregateParameter = Nothing
		Private _FechaUltimaEvaluacion_W As AggregateParameter = Nothing
		Private _Porcentaje_W As AggregateParameter = Nothing
		Private _Observaciones_W As AggregateParameter = Nothing

		''' <summary>
		''' Clears the cached slots and flushes the query's aggregate parameters together, for the
		''' same reason as WhereClauseReset: either step alone leaves the cache and the query out of
		''' step.
		''' </summary>
		Public Sub AggregateClauseReset()

		_Id_W = Nothing
		_Consecutivo_W = Nothing
		_Nit_W = Nothing
		_Empresa_W = Nothing
		_FechaUltimaEvaluacion_W = Nothing
		_Porcentaje_W = Nothing
		_Observaciones_W = Nothing
			Me._entity.Query.FlushAggregateParameters()

		End Sub
	
		Private _entity As BusinessEntity
		Public Sub New(ByVal entity As BusinessEntity)
			Me._entity = entity
		End Sub
		
		Private _tearOff As TearOffAggregateParameter = Nothing
		Public ReadOnly Property TearOff As TearOffAggregateParameter
			Get
				If _tearOff Is Nothing Then
					_tearOff = New TearOffAggregateParameter(Me)
				End If

				Return _tearOff
			End Get
		End Property

    End Class
	
    ''' <summary>
    ''' Created on first use and bound to this entity; FlushData sets it back to Nothing, so the
    ''' next read builds a clause with empty slots.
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

    ''' <summary>
    ''' Both values are the same string, so the base class queries and maps the same source name.
    ''' </summary>
    Public Sub New() 
        Me.QuerySource = "DetallesTabulacionEvaluacionProveedores"
        Me.MappingName = "DetallesTabulacionEvaluacionProveedores"
    End Sub

	'=================================================================
	'Data Load Functions
	'=================================================================
    Public Overrides Sub AddNew()
        ' Only passes on to the base; it adds no default values to the new row.
        MyBase.AddNew()
    End Sub
	
    ''' <summary>
    ''' Dropping both clause objects before the base flush means the next Where or Aggregate read
    ''' builds a new clause whose properties add their parameters to the Query again.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub
		
    ''' <summary>
    ''' No parameters are passed, so the stored procedure runs with none; the procedure name is
    ''' built from SchemaStoredProcedure followed by the fixed name, all wrapped in square brackets.
    ''' </summary>
    Public Function LoadAll() As Boolean
    
        Dim parms As ListDictionary = Nothing

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesTabulacionEvaluacionProveedoresLoadAll]", parms, CommandType.StoredProcedure)

    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

        ' The dictionary key is the SqlParameter object from Parameters.Id, whose name is @Id, and
        ' its value is the given key.
        Dim parms As ListDictionary = New ListDictionary()
        parms.Add(_DetallesTabulacionEvaluacionProveedores.Parameters.Id, Id)
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_DetallesTabulacionEvaluacionProveedoresLoadByPrimaryKey]", parms, CommandType.StoredProcedure)

    End Function


	'=================================================================
	'Properties
	'=================================================================
    Public Overridable Property Id As Integer
        Get
            ' The typed getters and setters read and write the current row through the base
            ' helpers; what they do with a null column is up to those helpers, so use s_Id to
            ' detect null.
            Return MyBase.GetInteger(ColumnNames.Id)
        End Get
        Set
            MyBase.SetInteger(ColumnNames.Id, value)
        End Set
    End Property
	
    Public Overridable Property Consecutivo As Integer
        Get
            Return MyBase.GetInteger(ColumnNames.Consecutivo)
        End Get
        Set
            MyBase.SetInteger(ColumnNames.Consecutivo, value)
        End Set
    End Property
	
    Public Overridable Property Nit As String
        Get
            Return MyBase.GetString(ColumnNames.Nit)
        End Get
        Set
            MyBase.SetString(ColumnNames.Nit, value)
        End Set
    End Property
	
    Public Overridable Property Empresa As String
        Get
            Return MyBase.GetString(ColumnNames.Empresa)
        End Get
        Set
            MyBase.SetString(ColumnNames.Empresa, value)
        End Set
    End Property
	
    Public Overridable Property FechaUltimaEvaluacion As DateTime
        Get
            Return MyBase.GetDateTime(ColumnNames.FechaUltimaEvaluacion)
        End Get
        Set
            MyBase.SetDateTime(ColumnNames.FechaUltimaEvaluacion, value)
        End Set
    End Property
	
    Public Overridable Property Porcentaje As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.Porcentaje)
        End Get
        Set
            MyBase.SetDecimal(ColumnNames.Porcentaje, value)
        End Set
    End Property
	
    Public Overridable Property Observaciones As String
        Get
            Return MyBase.GetString(ColumnNames.Observaciones)
        End Get
        Set
            MyBase.SetString(ColumnNames.Observaciones, value)
        End Set
    End Property
	

	'=================================================================
	'String Property Definitions
	'=================================================================
    Public Overridable Property s_Id As String
        Get
            ' A null column reads as an empty string, so the string form can show null, which the
            ' Integer property cannot.
            If Me.IsColumnNull(ColumnNames.Id) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Id)
            End If
        End Get
        Set
            ' VB string equality treats Nothing as equal to an empty string, so assigning either
            ' "" or Nothing sets the column to null; any other text is converted by the base and
            ' then written through the overridable Id setter, so a subclass override of Id also
            ' runs.
            If value = String.Empty Then
                Me.SetColumnNull(ColumnNames.Id)
            Else
                Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_Consecutivo As String
        Get
            If Me.IsColumnNull(ColumnNames.Consecutivo) Then
                Return String.Empty
            Else
                Return MyBase.GetIntegerAsString(ColumnNames.Consecutivo)
            End If
        End Get
        Set
            ' For example, s_Consecutivo = "" sets the column to null and reading s_Consecutivo
            ' then returns an empty string; s_Consecutivo = "7" goes through SetIntegerAsString
            ' and the Consecutivo setter.
            If value = String.Empty Then
                Me.SetColumnNull(ColumnNames.Consecutivo)
            Else
                Me.Consecutivo = MyBase.SetIntegerAsString(ColumnNames.Consecutivo, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_Nit As String
        Get
            If Me.IsColumnNull(ColumnNames.Nit) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Nit)
            End If
        End Get
        Set
            ' Even for a string column, an empty string is stored as null, not as an empty value,
            ' so "" and null cannot be told apart through s_Nit.
            If value = String.Empty Then
                Me.SetColumnNull(ColumnNames.Nit)
            Else
                Me.Nit = MyBase.SetStringAsString(ColumnNames.Nit, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_Empresa As String
        Get
            If Me.IsColumnNull(ColumnNames.Empresa) Then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.Empresa)
            End If
        End Get
        Set
            If value = String.Empty Then
                Me.SetColumnNull(ColumnNames.Empresa)
            Else
                Me.Empresa = MyBase.SetStringAsString(ColumnNames.Empresa, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_FechaUltimaEvaluacion As String
        Get
            If Me.IsColumnNull(ColumnNames.FechaUltimaEvaluacion) Then
                Return String.Empty
            Else
                Return MyBase.GetDateTimeAsString(ColumnNames.FechaUltimaEvaluacion)
            End If
        End Get
        Set
            ' Turning the text into a DateTime is left to SetDateTimeAsString; this property adds
            ' only the empty-string-to-null rule.
            If value = String.Empty Then
                Me.SetColumnNull(ColumnNames.FechaUltimaEvaluacion)
            Else
                Me.FechaUltimaEvaluacion = MyBase.SetDateTimeAsString(ColumnNames.FechaUltimaEvaluacion, value)
            End If
        End Set
    End Property
	
    Public Overridable Property s_Porcentaje As String
        Get
            If Me.IsColumnNull(ColumnNames.Porcentaje) Then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.Porcentaje)
            End If
        End Get
        Set
            ' Turning the text into a Decimal is left to SetDecimalAsString; an empty string or
            ' Nothing sets the column to null instead.
            If value = String.Empty Then
                Me.SetColumnNull(ColumnNames.Porcentaje)
            Else
                Me.Porcentaje = MyBase.SetDecimalAsString(ColumnNames.Porcentaje, value)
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
            If value = String.Empty Then
                Me.SetColumnNull(ColumnNames.Observaciones)
            Else
                Me.Observaciones = MyBase.SetStringAsString(ColumnNames.Observaciones, value)
            End If
        End Set
    End Property


	'=================================================================
	'	Where Clause
	'=================================================================
    Public ReadOnly Property Where As WhereClause
        Get
            ' Created on first read and cached per entity; FlushData sets it back to Nothing so
            ' the next read builds a clause with empty slots.
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get

    End Property
	
    Private _whereClause As WhereClause = Nothing

    Protected Overrides Function GetInsertCommand() As IDbCommand 
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesTabulacionEvaluacionProveedoresInsert]" 

		Me.CreateParameters(cmd)

        ' Parameters.Id builds a throwaway SqlParameter here only to get its name, "@Id", which is
        ' used to find the parameter already added to cmd.
        Dim p As SqlParameter = cmd.Parameters(_DetallesTabulacionEvaluacionProveedores.Parameters.Id.ParameterName)
        p.Direction = ParameterDirection.Output


        Return cmd 
    End Function

    Protected Overrides Function GetUpdateCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesTabulacionEvaluacionProveedoresUpdate]" 

		Me.CreateParameters(cmd)

        Return cmd 
    End Function
	
    Protected Overrides Function GetDeleteCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_DetallesTabulacionEvaluacionProveedoresDelete]" 

		Dim p As SqlParameter

        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current

        Return cmd 
    End Function
	
    ''' <summary>
    ''' Each parameter is bound through SourceColumn to the column of the same name, so the adapter
    ''' fills it from the row being saved; Current version means edited values are sent, not the
    ''' values as first loaded.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
		Dim p As SqlParameter

        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Consecutivo)
        p.SourceColumn = ColumnNames.Consecutivo
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Nit)
        p.SourceColumn = ColumnNames.Nit
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Empresa)
        p.SourceColumn = ColumnNames.Empresa
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.FechaUltimaEvaluacion)
        p.SourceColumn = ColumnNames.FechaUltimaEvaluacion
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Porcentaje)
        p.SourceColumn = ColumnNames.Porcentaje
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Observaciones)
        p.SourceColumn = ColumnNames.Observaciones
        p.SourceVersion = DataRowVersion.Current

    End Sub	
	
    ''' <summary>
    ''' Each shared property returns a new SqlParameter on every read, so commands and conditions
    ''' never share one; Nit is VarChar 20, Empresa and Observaciones VarChar 4000, and the
    ''' fixed-size types pass size 0.
    ''' </summary>
    Protected Class Parameters 
	
        Public Shared ReadOnly Property Id As SqlParameter
            Get
                Return New SqlParameter("@Id", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Consecutivo As SqlParameter
            Get
                Return New SqlParameter("@Consecutivo", SqlDbType.Int, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Nit As SqlParameter
            Get
                Return New SqlParameter("@Nit", SqlDbType.VarChar, 20)
            End Get
        End Property

        Public Shared ReadOnly Property Empresa As SqlParameter
            Get
                Return New SqlParameter("@Empresa", SqlDbType.VarChar, 4000)
            End Get
        End Property

        Public Shared ReadOnly Property FechaUltimaEvaluacion As SqlParameter
            Get
                Return New SqlParameter("@FechaUltimaEvaluacion", SqlDbType.DateTime, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Porcentaje As SqlParameter
            Get
                Return New SqlParameter("@Porcentaje", SqlDbType.Decimal, 0)
            End Get
        End Property

        Public Shared ReadOnly Property Observaciones As SqlParameter
            Get
                Return New SqlParameter("@Observaciones", SqlDbType.VarChar, 4000)
            End Get
        End Property
	
    End Class
	
	
    ''' <summary>
    ''' Column names as constants; ToPropertyName fills its lookup table on its first call, and
    ''' because keys and values are the same constants here, it returns a known name unchanged and
    ''' Nothing for an unknown one.
    ''' </summary>
    Public Class ColumnNames 
	
        Public Const Id As String = "Id"
        Public Const Consecutivo As String = "Consecutivo"
        Public Const Nit As String = "Nit"
        Public Const Empresa As String = "Empresa"
        Public Const FechaUltimaEvaluacion As String = "FechaUltimaEvaluacion"
        Public Const Porcentaje As String = "Porcentaje"
        Public Const Observaciones As String = "Observaciones"

        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            ' The table is built only once and then kept in the shared field for all later calls;
            ' a Nothing argument makes the Hashtable lookup throw.
            If ht Is Nothing Then

                ht = New Hashtable
				ht(Id) = ColumnNames.Id
				ht(Consecutivo) = ColumnNames.Consecutivo
				ht(Nit) = ColumnNames.Nit
				ht(Empresa) = ColumnNames.Empresa
				ht(FechaUltimaEvaluacion) = ColumnNames.FechaUltimaEvaluacion
				ht(Porcentaje) = ColumnNames.Porcentaje
				ht(Observaciones) = ColumnNames.Observaciones

            End If

            Return CType(ht(columnName), String)

        End Function
		

        Shared Private ht As Hashtable = Nothing		

    End Class	
	
    ''' <summary>
    ''' Property names as constants; ToColumnName looks up the reverse direction and, since property
    ''' and column names match here, returns a known name unchanged and Nothing for an unknown one.
    ''' </summary>
    Public Class PropertyNames
	
        Public Const Id As String = "Id"
        Public Const Consecutivo As String = "Consecutivo"
        Public Const Nit As String = "Nit"
        Public Const Empresa As String = "Empresa"
        Public Const FechaUltimaEvaluacion As String = "FechaUltimaEvaluacion"
        Public Const Porcentaje As String = "Porcentaje"
        Public Const Observaciones As String = "Observaciones"

        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = New Hashtable
				ht(Id) = _DetallesTabulacionEvaluacionProveedores.ColumnNames.Id
				ht(Consecutivo) = _DetallesTabulacionEvaluacionProveedores.ColumnNames.Consecutivo
				ht(Nit) = _DetallesTabulacionEvaluacionProveedores.ColumnNames.Nit
				ht(Empresa) = _DetallesTabulacionEvaluacionProveedores.ColumnNames.Empresa
				ht(FechaUltimaEvaluacion) = _DetallesTabulacionEvaluacionProveedores.ColumnNames.FechaUltimaEvaluacion
				ht(Porcentaje) = _DetallesTabulacionEvaluacionProveedores.ColumnNames.Porcentaje
				ht(Observaciones) = _DetallesTabulacionEvaluacionProveedores.ColumnNames.Observaciones

            End If

            Return CType(ht(propertyName), String)

        End Function

        Shared Private ht As Hashtable = Nothing		
		
    End Class	
	
    ''' <summary>
    ''' Names of the s_ string properties, for code that picks a property by name, such as binding
    ''' to the text form of a column.
    ''' </summary>
    Public Class StringPropertyNames
	
        Public Const Id As String = "s_Id"
        Public Const Consecutivo As String = "s_Consecutivo"
        Public Const Nit As String = "s_Nit"
        Public Const Empresa As String = "s_Empresa"
        Public Const FechaUltimaEvaluacion As String = "s_FechaUltimaEvaluacion"
        Public Const Porcentaje As String = "s_Porcentaje"
        Public Const Observaciones As String = "s_Observaciones"

    End Class		
		
End Class
