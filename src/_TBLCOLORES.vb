' Maps the TBLCOLORES table onto a SQL Server base entity with three text columns: the key CODIGO,
' NOMBRE and ASIGNACION. LoadAll and LoadByPrimaryKey fill the entity from stored procedures
' through the base LoadFromSql. Insert, update and delete commands call their own procedures, with
' parameters bound to row columns by SourceColumn. Typed and s_ string-form properties access
' columns by name, and the s_ forms convert between empty strings and database nulls. The Where
' and Aggregate clause objects register parameters on the entity's Query, and FlushData discards
' them so they are rebuilt on the next read.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' MustInherit, so a derived class is what gets created, and each Overridable accessor can be
''' replaced there.
''' </summary>
Public MustInherit Class _TBLCOLORES
    Inherits SqlClientEntity

    ''' <summary>
    ''' Both the query source and the mapping name are the bare table name. The stored-procedure
    ''' names add the SchemaStoredProcedure prefix separately.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "TBLCOLORES"
        Me.MappingName = "TBLCOLORES"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Collects equality filters for the entity's Query. Each column property keeps one cached
    ''' WhereParameter, so repeated reads of Where.NOMBRE add the condition only once and return the
    ''' same object.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Each read of a tear-off property constructs and registers a new WhereParameter. Two
        ''' reads of TearOff.CODIGO therefore give two independent conditions on CODIGO.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
	
            Public ReadOnly Property CODIGO() As WhereParameter
                Get
                    ' Keyed by the column name, with a fresh @CODIGO parameter and the Equal
                    ' operand as its starting state.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
                    ' Adding to the Query is a side effect of the getter, so just reading the
                    ' property alters the pending query.
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property NOMBRE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBRE, Parameters.NOMBRE, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property ASIGNACION() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.ASIGNACION, Parameters.ASIGNACION, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read pulls one parameter from TearOff and keeps it; it is forgotten only by
        ''' WhereClauseReset or by FlushData discarding the clause.
        ''' </summary>
        Public ReadOnly Property CODIGO() As WhereParameter 
            Get
                If _CODIGO_W Is Nothing Then
                    _CODIGO_W = TearOff.CODIGO
                End If
                Return _CODIGO_W
            End Get
        End Property

        Public ReadOnly Property NOMBRE() As WhereParameter 
            Get
                If _NOMBRE_W Is Nothing Then
                    _NOMBRE_W = TearOff.NOMBRE
                End If
                Return _NOMBRE_W
            End Get
        End Property

        Public ReadOnly Property ASIGNACION() As WhereParameter 
            Get
                If _ASIGNACION_W Is Nothing Then
                    _ASIGNACION_W = TearOff.ASIGNACION
                End If
                Return _ASIGNACION_W
            End Get
        End Property

	Private _CODIGO_W As WhereParameter = Nothing
	Private _NOMBRE_W As WhereParameter = Nothing
	Private _ASIGNACION_W As WhereParameter = Nothing


        ''' <summary>
        ''' Clears the caches and the Query's where list together. Doing only one half would either
        ''' keep stale conditions in the Query or keep returning parameters the Query no longer
        ''' holds.
        ''' </summary>
        Public Sub WhereClauseReset()

		_CODIGO_W = nothing
		_NOMBRE_W = nothing
		_ASIGNACION_W = nothing
            Me._entity.Query.FlushWhereParameters()
	
        End Sub
	
        ''' <summary>
        ''' The entity whose Query every where parameter is added to, reached by the tear-off
        ''' through its clause.
        ''' </summary>
        Private _entity as BusinessEntity
    	
        Public Sub New(ByVal entity as BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Created once per clause and reused; reuse does not stop its properties from adding a
        ''' parameter on every read.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

        Private _tearOff as TearOffWhereParameter
    End Class

#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for AggregateParameter objects. The cached properties add one aggregate
    ''' per column per clause, TearOff adds one on every read, and AggregateClauseReset flushes
    ''' both.
    ''' </summary>
    Public Class AggregateClause


#Region "AggregateParameter TearOff's"
    Public class TearOffAggregateParameter


        Public Sub New(ByVal clause As AggregateClause)
            Me._clause = clause
        End Sub
		
	
        Public ReadOnly Property CODIGO() As AggregateParameter
            Get
                ' Despite the local's name, this is an AggregateParameter holding the column name
                ' and a new parameter, with no operand.
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property NOMBRE() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NOMBRE, Parameters.NOMBRE)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property ASIGNACION() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.ASIGNACION, Parameters.ASIGNACION)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


        Private _clause as AggregateClause
    End Class
#End Region	

        ''' <summary>
        ''' Registers through TearOff on the first read, then returns the stored object without
        ''' adding another.
        ''' </summary>
        Public ReadOnly Property CODIGO() As AggregateParameter 
            Get
                If _CODIGO_W Is Nothing Then
                    _CODIGO_W = TearOff.CODIGO
                End If
                Return _CODIGO_W
            End Get
        End Property

        Public ReadOnly Property NOMBRE() As AggregateParameter 
            Get
                If _NOMBRE_W Is Nothing Then
                    _NOMBRE_W = TearOff.NOMBRE
                End If
                Return _NOMBRE_W
            End Get
        End Property

        Public ReadOnly Property ASIGNACION() As AggregateParameter 
            Get
                If _ASIGNACION_W Is Nothing Then
                    _ASIGNACION_W = TearOff.ASIGNACION
                End If
                Return _ASIGNACION_W
            End Get
        End Property

	Private _CODIGO_W As AggregateParameter = Nothing
	Private _NOMBRE_W As AggregateParameter = Nothing
	Private _ASIGNACION_W As AggregateParameter = Nothing

	
        ''' <summary>
        ''' Resets the aggregate caches and the Query's aggregate parameters as a pair, matching
        ''' WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

		_CODIGO_W = nothing
		_NOMBRE_W = nothing
		_ASIGNACION_W = nothing
            Me._entity.Query.FlushAggregateParameters()
	
        End Sub
	
        Private _entity as BusinessEntity
    	
        Public Sub New(ByVal entity as BusinessEntity)
            Me._entity = entity
        End Sub
		
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffAggregateParameter(Me)
                End If
                Return _tearOff
            End Get
        End Property

        Private _tearOff as TearOffAggregateParameter
    End Class

#End Region	

	''' <summary>
	''' Built lazily with Me, which ties every where parameter to this entity's Query.
	''' </summary>
	Private _whereClause as WhereClause = nothing
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property
	
	''' <summary>
	''' Built lazily like the where clause and bound to the same entity.
	''' </summary>
	Private _aggregateClause as AggregateClause = nothing
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
		If _aggregateClause Is Nothing Then
			_aggregateClause = New AggregateClause(Me)
		End If
		Return _aggregateClause
        End Get
    End Property

    ''' <summary>
    ''' Does nothing beyond calling the base AddNew.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
		
    End Sub
	
    ''' <summary>
    ''' Nulling both clauses before the base flush means no cached parameter survives. The next read
    ''' of Where or Aggregate starts from a new clause with empty caches.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
		
	
    ''' <summary>
    ''' The parameter list is Nothing because the LoadAll procedure takes none. The return value
    ''' comes straight from LoadFromSql.
    ''' </summary>
    Public Function LoadAll() As Boolean
    
        Dim parameters As ListDictionary = Nothing
        	
        	
        ' The schema prefix and procedure name are joined first, then wrapped together in one pair
        ' of brackets.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCOLORESLoadAll]", parameters, CommandType.StoredProcedure)
        
    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_TBLCOLORES.Parameters.CODIGO, CODIGO)

        
        
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCOLORESLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Shares CreateParameters with the update command, so both procedures receive CODIGO, NOMBRE
    ''' and ASIGNACION. The command is returned without a connection.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOLORESInsert]" 
    
        CreateParameters(cmd)
    
        Return cmd
        
    End Function
	
    Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOLORESUpdate]" 
    
        CreateParameters(cmd) 
    
        Return cmd
        
    End Function	
	
    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOLORESDelete]"

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current

        Return cmd
        
    End Function	
	
    ''' <summary>
    ''' Parameters supplies a new SqlParameter for each Add, needed because one SqlParameter cannot
    ''' sit in two collections at once. SourceColumn with DataRowVersion.Current makes the adapter
    ''' read each value from the row being saved.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
    
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NOMBRE)
        p.SourceColumn = ColumnNames.NOMBRE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.ASIGNACION)
        p.SourceColumn = ColumnNames.ASIGNACION
        p.SourceVersion = DataRowVersion.Current

    End Sub	
	
	
    ''' <summary>
    ''' Typed accessors defer to the base GetString and SetString by column name, so they act on the
    ''' row the base entity currently points at.
    ''' </summary>
    Public Overridable Property CODIGO As String
        Get
            Return MyBase.GetString(ColumnNames.CODIGO)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.CODIGO, Value)
        End Set
    End Property

    Public Overridable Property NOMBRE As String
        Get
            Return MyBase.GetString(ColumnNames.NOMBRE)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.NOMBRE, Value)
        End Set
    End Property

    ''' <summary>
    ''' ASIGNACION is plain text like NOMBRE. Use s_ASIGNACION when a null column must read as an
    ''' empty string rather than whatever GetString yields.
    ''' </summary>
    Public Overridable Property ASIGNACION As String
        Get
            Return MyBase.GetString(ColumnNames.ASIGNACION)
        End Get
        Set(ByVal Value As String)
            MyBase.SetString(ColumnNames.ASIGNACION, Value)
        End Set
    End Property


    ''' <summary>
    ''' A null column reads back as an empty string. Assigning an empty string, or Nothing, which
    ''' VB's = treats as equal to it, nulls the column instead of storing text.
    ''' </summary>
    Public Overridable Property s_CODIGO As String
        Get
            If Me.IsColumnNull(ColumnNames.CODIGO) then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.CODIGO)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.CODIGO)
            Else
                ' The converted value goes through the typed CODIGO property, so a subclass
                ' override of CODIGO also applies here.
                CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, Value)
            End If
        End Set
    End Property

    Public Overridable Property s_NOMBRE As String
        Get
            If Me.IsColumnNull(ColumnNames.NOMBRE) then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.NOMBRE)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.NOMBRE)
            Else
                NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: s_ASIGNACION = "" leaves the column null and reads back as "". Any non-empty text
    ''' goes through SetStringAsString and is then assigned to ASIGNACION.
    ''' </summary>
    Public Overridable Property s_ASIGNACION As String
        Get
            If Me.IsColumnNull(ColumnNames.ASIGNACION) then
                Return String.Empty
            Else
                Return MyBase.GetStringAsString(ColumnNames.ASIGNACION)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.ASIGNACION)
            Else
                ASIGNACION = MyBase.SetStringAsString(ColumnNames.ASIGNACION, Value)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Each read returns a new SqlParameter, so commands never share one. The VarChar sizes are 3
    ''' for CODIGO, 30 for NOMBRE and 4000 for ASIGNACION.
    ''' </summary>
    Protected class Parameters 
        
        Public Shared ReadOnly Property CODIGO As SqlParameter
            Get
                Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 3)
            End Get
        End Property
    
        Public Shared ReadOnly Property NOMBRE As SqlParameter
            Get
                Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 30)
            End Get
        End Property
    
        Public Shared ReadOnly Property ASIGNACION As SqlParameter
            Get
                Return New SqlParameter("@ASIGNACION", SqlDbType.VarChar, 4000)
            End Get
        End Property
    
    End Class
	
	
    Public Class ColumnNames
	
        ''' <summary>
        ''' Fills the shared Hashtable on the first call. Column and property names are identical
        ''' here, so each name maps to itself. A name not in the table comes back as Nothing, since
        ''' CStr leaves a Nothing lookup as Nothing.
        ''' </summary>
        Public Shared Function ToPropertyName(ByVal columnName As String) As String

		If ht Is Nothing Then
				
			ht = new Hashtable
				
			ht(ColumnNames.CODIGO) = ColumnNames.CODIGO
			ht(ColumnNames.NOMBRE) = ColumnNames.NOMBRE
			ht(ColumnNames.ASIGNACION) = ColumnNames.ASIGNACION
			
		End If
		
		Return CStr(ht(columnName))
            
        End Function
	
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const ASIGNACION As String = "ASIGNACION"


        Private Shared ht As Hashtable = Nothing        
    End Class
	
    Public Class PropertyNames
	
        ''' <summary>
        ''' Maps property names to column names through a lazily built shared table. Keys are
        ''' matched exactly and case-sensitively by the default Hashtable.
        ''' </summary>
        Public Shared Function ToColumnName(ByVal propertyName As String) As String

		If ht Is Nothing Then
				
			ht = new Hashtable
				
			ht(PropertyNames.CODIGO) = ColumnNames.CODIGO
			ht(PropertyNames.NOMBRE) = ColumnNames.NOMBRE
			ht(PropertyNames.ASIGNACION) = ColumnNames.ASIGNACION
			
		End If
		
		Return CStr(ht(propertyName))
            
        End Function

        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const ASIGNACION As String = "ASIGNACION"


        Private Shared ht As Hashtable = Nothing        
    End Class
	
    ''' <summary>
    ''' Holds the member names of the s_ string-form properties, for code that addresses them by
    ''' name.
    ''' </summary>
    Public Class StringPropertyNames

        Public Const CODIGO As String = "s_CODIGO"
        Public Const NOMBRE As String = "s_NOMBRE"
        Public Const ASIGNACION As String = "s_ASIGNACION"

    End Class
	
End Class
