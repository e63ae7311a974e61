' Maps the Empleados table onto an abstract dOOdads entity built on SqlClientEntity. Ten typed
' properties read and write row columns by column name, and parallel s_ properties expose the same
' columns as strings, with an empty string standing for null. Where and Aggregate hand out lazily
' created clause objects whose per-column properties register WhereParameter or AggregateParameter
' objects on the entity's Query, where they accumulate until a reset. Loading and saving go
' through stored procedures whose names join SchemaStoredProcedure with a proc_Empleados prefix,
' and the insert, update and delete commands bind SqlParameters from the Parameters class to row
' columns.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers work with a derived concrete class; that class can override the
''' Overridable members below, and the s_ setters route through those overrides.
''' </summary>
Public MustInherit Class _Empleados
    Inherits SqlClientEntity

    ''' <summary>
    ''' Sets the query source and mapping name to the same table name; the clause objects are not
    ''' built here but on first use of Where or Aggregate.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "Empleados"
        Me.MappingName = "Empleados"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Offers two ways to add filter conditions: the cached per-column properties below add at most
    ''' one condition per column, while TearOff adds a new condition on every read.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Builds the TearOff helper once per clause and reuses it, so every cached property and
        ''' every direct TearOff read goes through the same helper.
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
        ''' Each property here creates a new WhereParameter with the Equal operand and adds it to
        ''' the entity's Query on every read, so reading TearOff.Nombre twice yields two separate
        ''' conditions on the same column.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
            Public ReadOnly Property Cedula() As WhereParameter
                Get
                    ' Parameters.Cedula returns a fresh SqlParameter on each read, so each
                    ' condition owns its own parameter object.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cedula, Parameters.Cedula, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Nombre() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Nombre, Parameters.Nombre, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FechaIngreso() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FechaIngreso, Parameters.FechaIngreso, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Email() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Email, Parameters.Email, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Direccion() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Direccion, Parameters.Direccion, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Telefonos() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Telefonos, Parameters.Telefonos, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Celular() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Celular, Parameters.Celular, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cargo() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Cargo, Parameters.Cargo, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FechaNacimiento() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.FechaNacimiento, Parameters.FechaNacimiento, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Sexo() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Sexo, Parameters.Sexo, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back-reference to the outer clause; as a nested type this class can reach the
            ''' clause's private _entity and, through it, the Query.
            ''' </summary>
            Private _clause as WhereClause
        End Class

        ''' <summary>
        ''' The first read calls TearOff.Cedula, which registers the condition; later reads return
        ''' the cached object without adding it again, so setting Where.Cedula twice changes one
        ''' condition rather than adding a second.
        ''' </summary>
        Public ReadOnly Property Cedula() As WhereParameter 
            Get
                If _Cedula_W Is Nothing Then
                    _Cedula_W = TearOff.Cedula
                End If
                Return _Cedula_W
            End Get
        End Property

        Public ReadOnly Property Nombre() As WhereParameter 
            Get
                If _Nombre_W Is Nothing Then
                    _Nombre_W = TearOff.Nombre
                End If
                Return _Nombre_W
            End Get
        End Property

        Public ReadOnly Property FechaIngreso() As WhereParameter 
            Get
                If _FechaIngreso_W Is Nothing Then
                    _FechaIngreso_W = TearOff.FechaIngreso
                End If
                Return _FechaIngreso_W
            End Get
        End Property

        Public ReadOnly Property Email() As WhereParameter 
            Get
                If _Email_W Is Nothing Then
                    _Email_W = TearOff.Email
                End If
                Return _Email_W
            End Get
        End Property

        Public ReadOnly Property Direccion() As WhereParameter 
            Get
                If _Direccion_W Is Nothing Then
                    _Direccion_W = TearOff.Direccion
                End If
                Return _Direccion_W
            End Get
        End Property

        Public ReadOnly Property Telefonos() As WhereParameter 
            Get
                If _Telefonos_W Is Nothing Then
                    _Telefonos_W = TearOff.Telefonos
                End If
                Return _Telefonos_W
            End Get
        End Property

        Public ReadOnly Property Celular() As WhereParameter 
            Get
                If _Celular_W Is Nothing Then
                    _Celular_W = TearOff.Celular
                End If
                Return _Celular_W
            End Get
        End Property

        Public ReadOnly Property Cargo() As WhereParameter 
            Get
                If _Cargo_W Is Nothing Then
                    _Cargo_W = TearOff.Cargo
                End If
                Return _Cargo_W
            End Get
        End Property

        Public ReadOnly Property FechaNacimiento() As WhereParameter 
            Get
                If _FechaNacimiento_W Is Nothing Then
                    _FechaNacimiento_W = TearOff.FechaNacimiento
                End If
                Return _FechaNacimiento_W
            End Get
        End Property

        Public ReadOnly Property Sexo() As WhereParameter 
            Get
                If _Sexo_W Is Nothing Then
                    _Sexo_W = TearOff.Sexo
                End If
                Return _Sexo_W
            End Get
        End Property

        ''' <summary>
        ''' One cache slot per column; Nothing means the column's cached condition has not yet been
        ''' registered since construction or the last WhereClauseReset.
        ''' </summary>
        Private _Cedula_W As WhereParameter = Nothing
        Private _Nombre_W As WhereParameter = Nothing
        Private _FechaIngreso_W As WhereParameter = Nothing
        Private _Email_W As WhereParameter = Nothing
        Private _Direccion_W As WhereParameter = Nothing
        Private _Telefonos_W As WhereParameter = Nothing
        Private _Celular_W As WhereParameter = Nothing
        Private _Cargo_W As WhereParameter = Nothing
        Private _FechaNacimiento_W As WhereParameter = Nothing
        Private _Sexo_W As WhereParameter = Nothing

        ''' <summary>
        ''' Clears every cached slot before flushing the Query. Because a cached property only
        ''' registers its parameter on the first read, clearing the slots is what makes the next
        ''' read create and add a fresh parameter after the flush instead of handing back the old
        ''' object.
        ''' </summary>
        Public Sub WhereClauseReset()

        _Cedula_W = Nothing
        _Nombre_W = Nothing
        _FechaIngreso_W = Nothing
        _Email_W = Nothing
        _Direccion_W = Nothing
        _Telefonos_W = Nothing
        _Celular_W = Nothing
        _Cargo_W = Nothing
        _FechaNacimiento_W = Nothing
        _Sexo_W = Nothing
            ' The flush acts on the entity's Query, so it also affects conditions added directly
            ' through TearOff, which were never cached here.
            Me._entity.Query.FlushWhereParameters()

        End Sub
    
        ''' <summary>
        ''' Typed as BusinessEntity, so the clause only needs the entity's Query and is not tied to
        ''' this table's class.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
    End Class

    ''' <summary>
    ''' Creates the clause on first access with this entity as its owner; the same instance, with
    ''' its cached conditions, is returned until FlushData drops it.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property
    
    Private _whereClause As WhereClause = Nothing
#End Region    

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate parameters: the cached properties register one
    ''' AggregateParameter per column, while TearOff registers a new one on every read.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
        ''' <summary>
        ''' Created once per aggregate clause and shared by all cached properties below.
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
        ''' Each property builds an AggregateParameter from the column name and a fresh SqlParameter
        ''' and adds it to the Query on every read; unlike the where helper, no operand is passed.
        ''' </summary>
        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
        
            Public ReadOnly Property Cedula() As AggregateParameter
                Get
                    ' The local is named where, but it holds an aggregate parameter and is passed
                    ' to AddAggregateParameter.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cedula, Parameters.Cedula)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Nombre() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Nombre, Parameters.Nombre)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FechaIngreso() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FechaIngreso, Parameters.FechaIngreso)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Email() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Email, Parameters.Email)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Direccion() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Direccion, Parameters.Direccion)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Telefonos() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Telefonos, Parameters.Telefonos)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Celular() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Celular, Parameters.Celular)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Cargo() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Cargo, Parameters.Cargo)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property FechaNacimiento() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FechaNacimiento, Parameters.FechaNacimiento)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Sexo() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Sexo, Parameters.Sexo)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property


            ''' <summary>
            ''' Back-reference that lets this nested type reach the outer clause's private _entity.
            ''' </summary>
            Private _clause as AggregateClause
        End Class

        ''' <summary>
        ''' The first read registers the aggregate through TearOff; later reads return that same
        ''' object, so a column gets at most one cached aggregate until AggregateClauseReset runs.
        ''' </summary>
        Public ReadOnly Property Cedula() As AggregateParameter 
            Get
                If _Cedula_W Is Nothing Then
                    _Cedula_W = TearOff.Cedula
                End If
                Return _Cedula_W
            End Get
        End Property

        Public ReadOnly Property Nombre() As AggregateParameter 
            Get
                If _Nombre_W Is Nothing Then
                    _Nombre_W = TearOff.Nombre
                End If
                Return _Nombre_W
            End Get
        End Property

        Public ReadOnly Property FechaIngreso() As AggregateParameter 
            Get
                If _FechaIngreso_W Is Nothing Then
                    _FechaIngreso_W = TearOff.FechaIngreso
                End If
                Return _FechaIngreso_W
            End Get
        End Property

        Public ReadOnly Property Email() As AggregateParameter 
            Get
                If _Email_W Is Nothing Then
                    _Email_W = TearOff.Email
                End If
                Return _Email_W
            End Get
        End Property

        Public ReadOnly Property Direccion() As AggregateParameter 
            Get
                If _Direccion_W Is Nothing Then
                    _Direccion_W = TearOff.Direccion
                End If
                Return _Direccion_W
            End Get
        End Property

        Public ReadOnly Property Telefonos() As AggregateParameter 
            Get
                If _Telefonos_W Is Nothing Then
                    _Telefonos_W = TearOff.Telefonos
                End If
                Return _Telefonos_W
            End Get
        End Property

        Public ReadOnly Property Celular() As AggregateParameter 
            Get
                If _Celular_W Is Nothing Then
                    _Celular_W = TearOff.Celular
                End If
                Return _Celular_W
            End Get
        End Property

        Public ReadOnly Property Cargo() As AggregateParameter 
            Get
                If _Cargo_W Is Nothing Then
                    _Cargo_W = TearOff.Cargo
                End If
                Return _Cargo_W
            End Get
        End Property

        Public ReadOnly Property FechaNacimiento() As AggregateParameter 
            Get
                If _FechaNacimiento_W Is Nothing Then
                    _FechaNacimiento_W = TearOff.FechaNacimiento
                End If
                Return _FechaNacimiento_W
            End Get
        End Property

        Public ReadOnly Property Sexo() As AggregateParameter 
            Get
                If _Sexo_W Is Nothing Then
                    _Sexo_W = TearOff.Sexo
                End If
                Return _Sexo_W
            End Get
        End Property

        ''' <summary>
        ''' Cache slots for the cached aggregate properties; Nothing means not yet registered.
        ''' </summary>
        Private _Cedula_W As AggregateParameter = Nothing
        Private _Nombre_W As AggregateParameter = Nothing
        Private _FechaIngreso_W As AggregateParameter = Nothing
        Private _Email_W As AggregateParameter = Nothing
        Private _Direccion_W As AggregateParameter = Nothing
        Private _Telefonos_W As AggregateParameter = Nothing
        Private _Celular_W As AggregateParameter = Nothing
        Private _Cargo_W As AggregateParameter = Nothing
        Private _FechaNacimiento_W As AggregateParameter = Nothing
        Private _Sexo_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cached slots and then flushes the aggregate parameters from the Query, so the
        ''' next cached read creates and registers a new parameter.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _Cedula_W = Nothing
        _Nombre_W = Nothing
        _FechaIngreso_W = Nothing
        _Email_W = Nothing
        _Direccion_W = Nothing
        _Telefonos_W = Nothing
        _Celular_W = Nothing
        _Cargo_W = Nothing
        _FechaNacimiento_W = Nothing
        _Sexo_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub
    
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
    End Class

    ''' <summary>
    ''' Lazily created with this entity as owner and kept until FlushData replaces it.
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
	''' Only defers to the base class; no column defaults are set for a new Empleados row here.
	''' </summary>
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	''' <summary>
	''' Drops both clause objects before the base flush, so the next Where or Aggregate access
	''' builds a new clause with empty caches and a new TearOff helper.
	''' </summary>
	Public Overrides Sub FlushData()
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub

		
	''' <summary>
	''' Loads through the LoadAll stored procedure with no parameter list and returns whatever
	''' LoadFromSql reports.
	''' </summary>
	Public Function LoadAll() As Boolean
	
		Dim parameters As ListDictionary = Nothing
	
    	' The brackets enclose the schema prefix and the procedure name together as one string.
    	Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_EmpleadosLoadAll]", parameters, CommandType.StoredProcedure)
		
    End Function

	Public Overridable Function LoadByPrimaryKey(ByVal Cedula As String) As Boolean

		Dim parameters As ListDictionary = New ListDictionary()
		' The key is the SqlParameter object itself, taken from the Parameters class, not the
		' string name.
		parameters.Add(_Empleados.Parameters.Cedula, Cedula)

		
		Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_EmpleadosLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

	End Function
		
	''' <summary>
	''' Returns a new stored-procedure command whose parameters are bound to row columns, so the
	''' values come from each row when the command runs rather than being set here.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_EmpleadosInsert]"
    
		' The insert and update commands share the full ten-column parameter set built by
		' CreateParameters.
		CreateParameters(cmd)
		
		Return cmd
	
	End Function
	
	''' <summary>
	''' Identical to the insert command apart from the procedure name; every column, Cedula
	''' included, is sent as a parameter.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_EmpleadosUpdate]"
    
		CreateParameters(cmd)
		
		Return cmd
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = new SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_EmpleadosDelete]"
    
		Dim p As SqlParameter
		' The parameter is created fresh by the Parameters class, so this command does not share a
		' parameter object with any other command.
		p = cmd.Parameters.Add(Parameters.Cedula)
		p.SourceColumn = ColumnNames.Cedula
		p.SourceVersion = DataRowVersion.Current

		
		Return cmd
	
	End Function	
	
	''' <summary>
	''' Adds one parameter per column, each bound by SourceColumn to the matching DataTable column
	''' and reading the row's Current version, so a data adapter fills every parameter from the row
	''' being saved.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		' A new parameter from the Parameters class is needed for each command because an ADO.NET
		' SqlParameter can belong to only one parameter collection at a time.
		p = cmd.Parameters.Add(Parameters.Cedula)
		p.SourceColumn = ColumnNames.Cedula
		' Current makes the adapter send the row's present value rather than the value it had when
		' loaded.
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Nombre)
		p.SourceColumn = ColumnNames.Nombre
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FechaIngreso)
		p.SourceColumn = ColumnNames.FechaIngreso
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Email)
		p.SourceColumn = ColumnNames.Email
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Direccion)
		p.SourceColumn = ColumnNames.Direccion
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Telefonos)
		p.SourceColumn = ColumnNames.Telefonos
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Celular)
		p.SourceColumn = ColumnNames.Celular
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Cargo)
		p.SourceColumn = ColumnNames.Cargo
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.FechaNacimiento)
		p.SourceColumn = ColumnNames.FechaNacimiento
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Sexo)
		p.SourceColumn = ColumnNames.Sexo
		p.SourceVersion = DataRowVersion.Current


	End Sub
	
	''' <summary>
	''' Typed accessors read and write the column by its ColumnNames constant through the base
	''' class's typed helpers; they are Overridable so a derived class can intercept them.
	''' </summary>
	Public Overridable Property Cedula As String
		Get
			Return Me.GetString(ColumnNames.Cedula)
		End Get
		Set
			Me.SetString(ColumnNames.Cedula, Value)
		End Set
	End Property

	Public Overridable Property Nombre As String
		Get
			Return Me.GetString(ColumnNames.Nombre)
		End Get
		Set
			Me.SetString(ColumnNames.Nombre, Value)
		End Set
	End Property

	''' <summary>
	''' Stored as DateTime through the base GetDateTime and SetDateTime helpers rather than as a
	''' string.
	''' </summary>
	Public Overridable Property FechaIngreso As DateTime
		Get
			Return Me.GetDateTime(ColumnNames.FechaIngreso)
		End Get
		Set
			Me.SetDateTime(ColumnNames.FechaIngreso, Value)
		End Set
	End Property

	Public Overridable Property Email As String
		Get
			Return Me.GetString(ColumnNames.Email)
		End Get
		Set
			Me.SetString(ColumnNames.Email, Value)
		End Set
	End Property

	Public Overridable Property Direccion As String
		Get
			Return Me.GetString(ColumnNames.Direccion)
		End Get
		Set
			Me.SetString(ColumnNames.Direccion, Value)
		End Set
	End Property

	Public Overridable Property Telefonos As String
		Get
			Return Me.GetString(ColumnNames.Telefonos)
		End Get
		Set
			Me.SetString(ColumnNames.Telefonos, Value)
		End Set
	End Property

	Public Overridable Property Celular As String
		Get
			Return Me.GetString(ColumnNames.Celular)
		End Get
		Set
			Me.SetString(ColumnNames.Celular, Value)
		End Set
	End Property

	Public Overridable Property Cargo As String
		Get
			Return Me.GetString(ColumnNames.Cargo)
		End Get
		Set
			Me.SetString(ColumnNames.Cargo, Value)
		End Set
	End Property

	''' <summary>
	''' DateTime column like FechaIngreso; its string form is handled by s_FechaNacimiento.
	''' </summary>
	Public Overridable Property FechaNacimiento As DateTime
		Get
			Return Me.GetDateTime(ColumnNames.FechaNacimiento)
		End Get
		Set
			Me.SetDateTime(ColumnNames.FechaNacimiento, Value)
		End Set
	End Property

	Public Overridable Property Sexo As String
		Get
			Return Me.GetString(ColumnNames.Sexo)
		End Get
		Set
			Me.SetString(ColumnNames.Sexo, Value)
		End Set
	End Property


	''' <summary>
	''' String view of the column: a null column reads as String.Empty, and any other value is
	''' turned into a string by the base helper.
	''' </summary>
	Public Overridable Property s_Cedula As String
		Get
			If Me.IsColumnNull(ColumnNames.Cedula) Then
				Return String.Empty
			Else
				Return Me.GetStringAsString(ColumnNames.Cedula)
			End If
		End Get
		Set
		' In Visual Basic, comparing a string with = treats Nothing as equal to String.Empty, so
		' assigning either Nothing or an empty string sets the column to null; an empty string
		' therefore cannot be stored as a value through this property.
		If String.Empty = value Then
			Me.SetColumnNull(ColumnNames.Cedula)
		Else	
			' The value returned by SetStringAsString is assigned through the Overridable Cedula
			' property, so any override of that setter also runs.
			Me.Cedula = Me.SetStringAsString(ColumnNames.Cedula, Value)
		End If
		End Set
	End Property

	Public Overridable Property s_Nombre As String
		Get
			If Me.IsColumnNull(ColumnNames.Nombre) Then
				Return String.Empty
			Else
				Return Me.GetStringAsString(ColumnNames.Nombre)
			End If
		End Get
		Set
		If String.Empty = value Then
			Me.SetColumnNull(ColumnNames.Nombre)
		Else	
			Me.Nombre = Me.SetStringAsString(ColumnNames.Nombre, Value)
		End If
		End Set
	End Property

	''' <summary>
	''' Reads the date through GetDateTimeAsString, so the text format is decided by the base class;
	''' a null column still reads as String.Empty.
	''' </summary>
	Public Overridable Property s_FechaIngreso As String
		Get
			If Me.IsColumnNull(ColumnNames.FechaIngreso) Then
				Return String.Empty
			Else
				Return Me.GetDateTimeAsString(ColumnNames.FechaIngreso)
			End If
		End Get
		Set
		' An empty or Nothing value nulls the date column instead of being converted to a date.
		If String.Empty = value Then
			Me.SetColumnNull(ColumnNames.FechaIngreso)
		Else	
			' The string is converted by SetDateTimeAsString, and the resulting value is written
			' through the Overridable FechaIngreso setter.
			Me.FechaIngreso = Me.SetDateTimeAsString(ColumnNames.FechaIngreso, Value)
		End If
		End Set
	End Property

	Public Overridable Property s_Email As String
		Get
			If Me.IsColumnNull(ColumnNames.Email) Then
				Return String.Empty
			Else
				Return Me.GetStringAsString(ColumnNames.Email)
			End If
		End Get
		Set
		If String.Empty = value Then
			Me.SetColumnNull(ColumnNames.Email)
		Else	
			Me.Email = Me.SetStringAsString(ColumnNames.Email, Value)
		End If
		End Set
	End Property

	Public Overridable Property s_Direccion As String
		Get
			If Me.IsColumnNull(ColumnNames.Direccion) Then
				Return String.Empty
			Else
				Return Me.GetStringAsString(ColumnNames.Direccion)
			End If
		End Get
		Set
		If String.Empty = value Then
			Me.SetColumnNull(ColumnNames.Direccion)
		Else	
			Me.Direccion = Me.SetStringAsString(ColumnNames.Direccion, Value)
		End If
		End Set
	End Property

	Public Overridable Property s_Telefonos As String
		Get
			If Me.IsColumnNull(ColumnNames.Telefonos) Then
				Return String.Empty
			Else
				Return Me.GetStringAsString(ColumnNames.Telefonos)
			End If
		End Get
		Set
		If String.Empty = value Then
			Me.SetColumnNull(ColumnNames.Telefonos)
		Else	
			Me.Telefonos = Me.SetStringAsString(ColumnNames.Telefonos, Value)
		End If
		End Set
	End Property

	Public Overridable Property s_Celular As String
		Get
			If Me.IsColumnNull(ColumnNames.Celular) Then
				Return String.Empty
			Else
				Return Me.GetStringAsString(ColumnNames.Celular)
			End If
		End Get
		Set
		If String.Empty = value Then
			Me.SetColumnNull(ColumnNames.Celular)
		Else	
			Me.Celular = Me.SetStringAsString(ColumnNames.Celular, Value)
		End If
		End Set
	End Property

	Public Overridable Property s_Cargo As String
		Get
			If Me.IsColumnNull(ColumnNames.Cargo) Then
				Return String.Empty
			Else
				Return Me.GetStringAsString(ColumnNames.Cargo)
			End If
		End Get
		Set
		If String.Empty = value Then
			Me.SetColumnNull(ColumnNames.Cargo)
		Else	
			Me.Cargo = Me.SetStringAsString(ColumnNames.Cargo, Value)
		End If
		End Set
	End Property

	''' <summary>
	''' Same pattern as s_FechaIngreso: String.Empty maps to null in both directions, and other
	''' values convert through the base date-string helpers.
	''' </summary>
	Public Overridable Property s_FechaNacimiento As String
		Get
			If Me.IsColumnNull(ColumnNames.FechaNacimiento) Then
				Return String.Empty
			Else
				Return Me.GetDateTimeAsString(ColumnNames.FechaNacimiento)
			End If
		End Get
		Set
		If String.Empty = value Then
			Me.SetColumnNull(ColumnNames.FechaNacimiento)
		Else	
			' The converted date goes through the FechaNacimiento property, so an override of that
			' property also sees string assignments.
			Me.FechaNacimiento = Me.SetDateTimeAsString(ColumnNames.FechaNacimiento, Value)
		End If
		End Set
	End Property

	''' <summary>
	''' Same null-as-empty mapping as the other string properties, applied to the Sexo column.
	''' </summary>
	Public Overridable Property s_Sexo As String
		Get
			If Me.IsColumnNull(ColumnNames.Sexo) Then
				Return String.Empty
			Else
				Return Me.GetStringAsString(ColumnNames.Sexo)
			End If
		End Get
		Set
		If String.Empty = value Then
			Me.SetColumnNull(ColumnNames.Sexo)
		Else	
			Me.Sexo = Me.SetStringAsString(ColumnNames.Sexo, Value)
		End If
		End Set
	End Property


  
   
	#Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter on every read instead of a shared instance, so
	''' commands, key lists and query conditions never share one parameter object.
	''' </summary>
	Protected class Parameters
	
		Public Shared ReadOnly Property Cedula As SqlParameter 
			Get
				' The name, type and size here must match the stored procedures; Cedula is VarChar
				' with a declared size of 20.
				Return New SqlParameter("@Cedula", SqlDbType.VarChar, 20)
			End Get
		End Property
	
		Public Shared ReadOnly Property Nombre As SqlParameter 
			Get
				' Nombre and Direccion both use VarChar with a declared size of 30.
				Return New SqlParameter("@Nombre", SqlDbType.VarChar, 30)
			End Get
		End Property
	
		Public Shared ReadOnly Property FechaIngreso As SqlParameter 
			Get
				' Size 0 is passed for DateTime because the type has a fixed length and needs no
				' declared size.
				Return New SqlParameter("@FechaIngreso", SqlDbType.DateTime, 0)
			End Get
		End Property
	
		Public Shared ReadOnly Property Email As SqlParameter 
			Get
				' Email is declared as VarChar with a size of 20, the same as Cedula.
				Return New SqlParameter("@Email", SqlDbType.VarChar, 20)
			End Get
		End Property
	
		Public Shared ReadOnly Property Direccion As SqlParameter 
			Get
				Return New SqlParameter("@Direccion", SqlDbType.VarChar, 30)
			End Get
		End Property
	
		Public Shared ReadOnly Property Telefonos As SqlParameter 
			Get
				' Telefonos is declared with size 16 and Celular with size 12.
				Return New SqlParameter("@Telefonos", SqlDbType.VarChar, 16)
			End Get
		End Property
	
		Public Shared ReadOnly Property Celular As SqlParameter 
			Get
				Return New SqlParameter("@Celular", SqlDbType.VarChar, 12)
			End Get
		End Property
	
		Public Shared ReadOnly Property Cargo As SqlParameter 
			Get
				' Cargo has the largest declared size in this class, 40.
				Return New SqlParameter("@Cargo", SqlDbType.VarChar, 40)
			End Get
		End Property
	
		Public Shared ReadOnly Property FechaNacimiento As SqlParameter 
			Get
				Return New SqlParameter("@FechaNacimiento", SqlDbType.DateTime, 0)
			End Get
		End Property
	
		Public Shared ReadOnly Property Sexo As SqlParameter 
			Get
				' Sexo is declared with a size of 1, so it carries a single character.
				Return New SqlParameter("@Sexo", SqlDbType.VarChar, 1)
			End Get
		End Property

	End Class
	#End Region	
	
	#Region "ColumnNames"
    ''' <summary>
    ''' The constants are the DataTable column names used by every typed accessor, SourceColumn
    ''' binding and clause parameter in this class.
    ''' </summary>
    Public class ColumnNames
	
		Public Const Cedula As String = "Cedula"
		Public Const Nombre As String = "Nombre"
		Public Const FechaIngreso As String = "FechaIngreso"
		Public Const Email As String = "Email"
		Public Const Direccion As String = "Direccion"
		Public Const Telefonos As String = "Telefonos"
		Public Const Celular As String = "Celular"
		Public Const Cargo As String = "Cargo"
		Public Const FechaNacimiento As String = "FechaNacimiento"
		Public Const Sexo As String = "Sexo"

		''' <summary>
		''' On the first call this builds a shared Hashtable from column name to property name; here
		''' each column maps to a property of the same spelling, for example "Cargo" maps to
		''' "Cargo".
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			' The table is filled only when the shared field is still Nothing, so later calls
			' reuse it.
			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Cedula) = "Cedula"
				ht(Nombre) = "Nombre"
				ht(FechaIngreso) = "FechaIngreso"
				ht(Email) = "Email"
				ht(Direccion) = "Direccion"
				ht(Telefonos) = "Telefonos"
				ht(Celular) = "Celular"
				ht(Cargo) = "Cargo"
				ht(FechaNacimiento) = "FechaNacimiento"
				ht(Sexo) = "Sexo"

			End If
			
			' A name that is not one of the ten columns finds no key, so the Hashtable returns
			' Nothing and the function returns Nothing instead of throwing.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared field, so one table serves every instance and every call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
    End Class	
    #End Region	
    
	#Region "PropertyNames"
    ''' <summary>
    ''' Names of the typed properties, used to map back to column names.
    ''' </summary>
    Public class PropertyNames
	
		Public Const Cedula As String = "Cedula"
		Public Const Nombre As String = "Nombre"
		Public Const FechaIngreso As String = "FechaIngreso"
		Public Const Email As String = "Email"
		Public Const Direccion As String = "Direccion"
		Public Const Telefonos As String = "Telefonos"
		Public Const Celular As String = "Celular"
		Public Const Cargo As String = "Cargo"
		Public Const FechaNacimiento As String = "FechaNacimiento"
		Public Const Sexo As String = "Sexo"

		''' <summary>
		''' Reverse of ToPropertyName, built lazily the same way; for example "FechaIngreso" maps to
		''' "FechaIngreso".
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
		
				ht = new Hashtable
			
				ht(Cedula) = "Cedula"
				ht(Nombre) = "Nombre"
				ht(FechaIngreso) = "FechaIngreso"
				ht(Email) = "Email"
				ht(Direccion) = "Direccion"
				ht(Telefonos) = "Telefonos"
				ht(Celular) = "Celular"
				ht(Cargo) = "Cargo"
				ht(FechaNacimiento) = "FechaNacimiento"
				ht(Sexo) = "Sexo"

			End If
			
			' An unknown property name, including an s_ name such as "s_Cedula", is not a key and
			' yields Nothing.
			Return CType(ht(propertyName), String)
			
		End Function
		
		''' <summary>
		''' Kept separate from the ColumnNames table, so each of the two maps is built on its own
		''' first call.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		
    End Class
	#End Region	

	#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ string properties for each column, for example Cedula maps to "s_Cedula";
    ''' there is no lookup function here, only the constants.
    ''' </summary>
    Public class StringPropertyNames
	
		Public Const Cedula As String = "s_Cedula"
		Public Const Nombre As String = "s_Nombre"
		Public Const FechaIngreso As String = "s_FechaIngreso"
		Public Const Email As String = "s_Email"
		Public Const Direccion As String = "s_Direccion"
		Public Const Telefonos As String = "s_Telefonos"
		Public Const Celular As String = "s_Celular"
		Public Const Cargo As String = "s_Cargo"
		Public Const FechaNacimiento As String = "s_FechaNacimiento"
		Public Const Sexo As String = "s_Sexo"

    End Class	
    #End Region			

End Class
