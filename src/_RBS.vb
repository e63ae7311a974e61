' Maps rows of the RBS table, keyed jointly by RoleName, Process and Permission, onto a dOOdads
' SqlClientEntity. Loads run through stored procedures, and the insert, update and delete commands
' built here bind their parameters to row columns for the base class's save path. Typed properties
' and their s_ counterparts read and write the three string columns, and the s_ forms map database
' null to an empty string. Where and Aggregate lazily create clause objects that register
' parameters on the entity's Query and cache one per column until a reset or FlushData drops them.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports MyGeneration.dOOdads

''' <summary>
''' Can only be created through a derived class; every command and load below targets the same
''' three-column table.
''' </summary>
Public MustInherit Class _RBS
    Inherits MyGeneration.dOOdads.SqlClientEntity
    ''' <summary>
    ''' QuerySource and MappingName both name RBS, so queries and column mapping use the same table.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "RBS"
        Me.MappingName = "RBS"
    End Sub
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub
    Public Overrides Sub FlushData()
        ' Dropping both cached clause objects makes the next Where or Aggregate access build a
        ' fresh clause with no per-column parameters cached from before the flush.
        Me._whereClause = Nothing
        Me._aggregateClause = Nothing
        MyBase.FlushData()
    End Sub
    Public Function LoadAll() As Boolean
        ' The procedure takes no arguments, so a null parameter list is passed; the name is
        ' bracketed after the SchemaStoredProcedure prefix, as in every command here.
        Dim parameters As ListDictionary = Nothing
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_RBSLoadAll]", parameters, CommandType.StoredProcedure)
    End Function
    ''' <summary>
    ''' All three columns form the key, so each must be supplied; every Parameters property returns
    ''' a fresh SqlParameter, which becomes a dictionary key holding the given value.
    ''' </summary>
    Public Overridable Function LoadByPrimaryKey(ByVal RoleName As String, ByVal Process As String, ByVal Permission As String) As Boolean
        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_RBS.Parameters.RoleName, RoleName)
        parameters.Add(_RBS.Parameters.Process, Process)
        parameters.Add(_RBS.Parameters.Permission, Permission)
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_RBSLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)
    End Function
    #Region "Table Column Properties"
    Public Overridable Property RoleName() As String
        Get
            Return MyBase.GetString(ColumnNames.RoleName)
        End Get
        Set
            MyBase.SetString(ColumnNames.RoleName, value)
        End Set
    End Property
    Public Overridable Property Process() As String
        Get
            Return MyBase.GetString(ColumnNames.Process)
        End Get
        Set
            MyBase.SetString(ColumnNames.Process, value)
        End Set
    End Property
    Public Overridable Property Permission() As String
        Get
            Return MyBase.GetString(ColumnNames.Permission)
        End Get
        Set
            MyBase.SetString(ColumnNames.Permission, value)
        End Set
    End Property
    #End Region
    #Region "String Property Names"
    Public Class StringPropertyNames
        Public Const RoleName As String = "s_RoleName"
        Public Const Process As String = "s_Process"
        Public Const Permission As String = "s_Permission"
    End Class
    #End Region
    #Region "Padded String Property Names"
    Public Overridable Property s_RoleName() As String
        Get
            ' A null column reads as an empty string rather than Nothing, so callers can bind it
            ' to text without a null check.
            If Me.IsColumnNull(ColumnNames.RoleName) Then Return String.Empty
            Return MyBase.GetStringAsString(ColumnNames.RoleName)
        End Get
        Set(ByVal Value As String)
            ' In Visual Basic, Nothing compares equal to String.Empty, so assigning either "" or
            ' Nothing stores a database null rather than an empty value.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.RoleName)
            Else
                ' Non-empty input goes through the base string conversion helper, and its result
                ' is stored through the typed property.
                Me.RoleName = MyBase.SetStringAsString(ColumnNames.RoleName, Value)
            End If
        End Set
    End Property
    Public Overridable Property s_Process() As String
        Get
            ' Same null-to-empty rule as s_RoleName.
            If Me.IsColumnNull(ColumnNames.Process) Then Return String.Empty
            Return MyBase.GetStringAsString(ColumnNames.Process)
        End Get
        Set(ByVal Value As String)
            ' Empty or Nothing stores a database null in Process.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Process)
            Else
                Me.Process = MyBase.SetStringAsString(ColumnNames.Process, Value)
            End If
        End Set
    End Property
    Public Overridable Property s_Permission() As String
        Get
            ' Same null-to-empty rule for Permission.
            If Me.IsColumnNull(ColumnNames.Permission) Then Return String.Empty
            Return MyBase.GetStringAsString(ColumnNames.Permission)
        End Get
        Set(ByVal Value As String)
            ' Empty or Nothing stores a database null in Permission.
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.Permission)
            Else
                Me.Permission = MyBase.SetStringAsString(ColumnNames.Permission, Value)
            End If
        End Set
    End Property
    #End Region
    #Region "Where Clause"
    ''' <summary>
    ''' Created on first access and kept until FlushData clears it, so repeated reads share one
    ''' clause and its cached parameters.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If (Me._whereClause Is Nothing) Then
                Me._whereClause = New WhereClause(Me)
            End If
            Return Me._whereClause
        End Get
    End Property
    #Region "WhereClause"
    ''' <summary>
    ''' Per-column accessors on this class return one cached WhereParameter each. TearOff creates a
    ''' new parameter on every read, so it can add a second condition on the same column.
    ''' </summary>
    Public Class WhereClause
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        Public ReadOnly Property TearOff() As TearOffWhereParameter
            Get
                If (Me._tearOff Is Nothing) Then
                    Me._tearOff = new TearOffWhereParameter(Me)
                End If
                Return Me._tearOff
            End Get
        End Property
        ''' <summary>
        ''' Only the first read goes through TearOff and adds a parameter to the query; later reads
        ''' return that same object, so reading Where.RoleName twice does not add a duplicate
        ''' condition.
        ''' </summary>
        Public ReadOnly Property RoleName() As WhereParameter
            Get
                If (Me._RoleName_W Is Nothing) Then
                    Me._RoleName_W = TearOff.RoleName 
                End If
                Return Me._RoleName_W
            End Get
        End Property
        Public ReadOnly Property Process() As WhereParameter
            Get
                If (Me._Process_W Is Nothing) Then
                    Me._Process_W = TearOff.Process 
                End If
                Return Me._Process_W
            End Get
        End Property
        Public ReadOnly Property Permission() As WhereParameter
            Get
                If (Me._Permission_W Is Nothing) Then
                    Me._Permission_W = TearOff.Permission 
                End If
                Return Me._Permission_W
            End Get
        End Property
        Private _RoleName_W As WhereParameter = Nothing
        Private _Process_W As WhereParameter = Nothing
        Private _Permission_W As WhereParameter = Nothing
        ''' <summary>
        ''' The cached fields must be cleared along with the query's parameters; otherwise a later
        ''' read would return a cached parameter that is no longer in the query, and it would never
        ''' be added again.
        ''' </summary>
        Public Sub WhereClauseReset()
            Me._RoleName_W =  Nothing
            Me._Process_W =  Nothing
            Me._Permission_W =  Nothing
            Me._entity.Query.FlushWhereParameters()
        End Sub
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
        Public Class TearOffWhereParameter
            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
                ''' <summary>
                ''' Every read builds a new equality parameter on RoleName and appends it to the
                ''' entity's Query, so reading this twice adds two conditions.
                ''' </summary>
                Public ReadOnly Property RoleName() As WhereParameter
                    Get
                        ' The condition starts with the Equal operand and takes its name and type
                        ' from Parameters.RoleName.
                        Dim where As WhereParameter = New WhereParameter(ColumnNames.RoleName, Parameters.RoleName, WhereParameter.Operand.Equal)
                        Me._clause._entity.Query.AddWhereParemeter(where)
                        Return where
                    End Get
                End Property
                Public ReadOnly Property Process() As WhereParameter
                    Get
                        ' A new Process equality parameter is added to the Query on each read.
                        Dim where As WhereParameter = New WhereParameter(ColumnNames.Process, Parameters.Process, WhereParameter.Operand.Equal)
                        Me._clause._entity.Query.AddWhereParemeter(where)
                        Return where
                    End Get
                End Property
                Public ReadOnly Property Permission() As WhereParameter
                    Get
                        ' A new Permission equality parameter is added to the Query on each read.
                        Dim where As WhereParameter = New WhereParameter(ColumnNames.Permission, Parameters.Permission, WhereParameter.Operand.Equal)
                        Me._clause._entity.Query.AddWhereParemeter(where)
                        Return where
                    End Get
                End Property
            Private _clause as WhereClause
        End Class
    End Class
    #End Region	
    Private _whereClause As WhereClause = Nothing
    #End Region	
    #Region "Aggregate Clause"
    ''' <summary>
    ''' Lazily created like Where and likewise discarded by FlushData.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If (Me._aggregateClause Is Nothing) Then
                Me._aggregateClause = New AggregateClause(Me)
            End If
            Return Me._aggregateClause
        End Get
    End Property
    #Region "AggregateClause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates: the per-column properties cache one AggregateParameter
    ''' each, while TearOff adds a new one on every read.
    ''' </summary>
    Public Class AggregateClause
        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        Public ReadOnly Property TearOff() As TearOffAggregateParameter
            Get
                If (Me._tearOff Is Nothing) Then
                    Me._tearOff = new TearOffAggregateParameter(Me)
                End If
                Return Me._tearOff
            End Get
        End Property
        ''' <summary>
        ''' The first read adds a RoleName aggregate parameter through TearOff; later reads reuse it
        ''' without adding another.
        ''' </summary>
        Public ReadOnly Property RoleName() As AggregateParameter
            Get
                If (Me._RoleName_W Is Nothing) Then
                    Me._RoleName_W = TearOff.RoleName 
                End If
                Return Me._RoleName_W
            End Get
        End Property
        Public ReadOnly Property Process() As AggregateParameter
            Get
                If (Me._Process_W Is Nothing) Then
                    Me._Process_W = TearOff.Process 
                End If
                Return Me._Process_W
            End Get
        End Property
        Public ReadOnly Property Permission() As AggregateParameter
            Get
                If (Me._Permission_W Is Nothing) Then
                    Me._Permission_W = TearOff.Permission 
                End If
                Return Me._Permission_W
            End Get
        End Property
        Private _RoleName_W As AggregateParameter = Nothing
        Private _Process_W As AggregateParameter = Nothing
        Private _Permission_W As AggregateParameter = Nothing
        ''' <summary>
        ''' Clears the cached parameters together with the query's aggregate list, for the same
        ''' reason as WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()
            Me._RoleName_W =  Nothing
            Me._Process_W =  Nothing
            Me._Permission_W =  Nothing
            Me._entity.Query.FlushAggregateParameters()
        End Sub
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
        Public Class TearOffAggregateParameter
            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
                Public ReadOnly Property RoleName() As AggregateParameter
                    Get
                        ' Unlike the where parameters, no operand is given; the parameter holds
                        ' only the column and its SQL parameter, and each read appends another to
                        ' the Query.
                        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.RoleName, Parameters.RoleName)
                        Me._clause._entity.Query.AddAggregateParameter(where)
                        Return where
                    End Get
                End Property
                Public ReadOnly Property Process() As AggregateParameter
                    Get
                        ' Each read appends another Process aggregate parameter to the Query.
                        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Process, Parameters.Process)
                        Me._clause._entity.Query.AddAggregateParameter(where)
                        Return where
                    End Get
                End Property
                Public ReadOnly Property Permission() As AggregateParameter
                    Get
                        ' Each read appends another Permission aggregate parameter to the Query.
                        Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Permission, Parameters.Permission)
                        Me._clause._entity.Query.AddAggregateParameter(where)
                        Return where
                    End Get
                End Property
            Private _clause as AggregateClause
        End Class
    End Class
    #End Region	
    Private _aggregateClause As AggregateClause = Nothing
    #End Region	
    ''' <summary>
    ''' Insert and update differ only in procedure name; both bind all three columns through
    ''' CreateParameters.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_RBSInsert]" 
        CreateParameters(cmd)
        Return cmd
    End Function
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_RBSUpdate]" 
        CreateParameters(cmd)
        Return cmd
    End Function
    ''' <summary>
    ''' Delete binds the three key columns, which in this table are all of its columns, so its
    ''' parameters match those of CreateParameters.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand
        Dim cmd As SqlCommand = New SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_RBSDelete]" 
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.RoleName)
        p.SourceColumn = ColumnNames.RoleName
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.Process)
        p.SourceColumn = ColumnNames.Process
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.Permission)
        p.SourceColumn = ColumnNames.Permission
        p.SourceVersion = DataRowVersion.Current
        Return cmd
    End Function	
    ''' <summary>
    ''' SourceColumn ties each parameter to a row column, so during a save the value is read from
    ''' each row's current version rather than set by hand.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.RoleName)
        p.SourceColumn = ColumnNames.RoleName
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.Process)
        p.SourceColumn = ColumnNames.Process
        p.SourceVersion = DataRowVersion.Current
        p = cmd.Parameters.Add(Parameters.Permission)
        p.SourceColumn = ColumnNames.Permission
        p.SourceVersion = DataRowVersion.Current
    End Sub	
    ''' <summary>
    ''' Each property builds a new SqlParameter on every read, because one SqlParameter instance
    ''' cannot belong to more than one command's parameter collection.
    ''' </summary>
    Protected class Parameters 
        Public Shared ReadOnly Property RoleName As SqlParameter
            Get
                ' RoleName is Unicode up to 256 characters, while Process and Permission are
                ' non-Unicode up to 20 characters each.
                Return New SqlParameter("@RoleName", SqlDbType.NVarChar, 256)
            End Get
        End Property
        Public Shared ReadOnly Property Process As SqlParameter
            Get
                Return New SqlParameter("@Process", SqlDbType.VarChar, 20)
            End Get
        End Property
        Public Shared ReadOnly Property Permission As SqlParameter
            Get
                Return New SqlParameter("@Permission", SqlDbType.VarChar, 20)
            End Get
        End Property
    End Class
    Public Class ColumnNames
        Public Const RoleName As String = "RoleName"
        Public Const Process As String = "Process"
        Public Const Permission As String = "Permission"
        Shared Private ht As Hashtable = Nothing
        ''' <summary>
        ''' The lookup table is built on the first call and kept for later calls; an unknown column
        ''' name finds no entry and returns Nothing.
        ''' </summary>
        Public Shared Function ToPropertyName(byVal columnName As String) As String
            If ht Is Nothing Then
                ht = new Hashtable
                ht(RoleName) = RoleName
                ht(Process) = Process
                ht(Permission) = Permission
            End If
            Return CType (ht(columnName), String)
        End Function
    End Class
    Public Class PropertyNames
        Public Const RoleName As String = "RoleName"
        Public Const Process As String = "Process"
        Public Const Permission As String = "Permission"
        Shared Private ht As Hashtable = Nothing
        ''' <summary>
        ''' Built lazily like ToPropertyName; property names equal column names here, so a known
        ''' name maps to itself (for example, Process gives Process) and an unknown one gives
        ''' Nothing.
        ''' </summary>
        Public Shared Function ToColumnName(byVal propertyName As String) As String
            If ht Is Nothing Then
                ht = new Hashtable
                ht(RoleName) = RoleName
                ht(Process) = Process
                ht(Permission) = Permission
            End If
            Return CType (ht(propertyName), String)
        End Function
    End Class
End Class
