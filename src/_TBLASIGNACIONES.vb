' Maps the TBLASIGNACIONES table onto a SQL Server base entity: a text key CODIGO, text NOMBRE and
' decimal PORCENTAJE. Rows are read by LoadAll or LoadByPrimaryKey, which both call a stored
' procedure through the base LoadFromSql. Rows are written by insert, update and delete
' stored-procedure commands whose parameters bind to row columns through SourceColumn. Typed and
' s_ string-form properties read and write columns by name, and the s_ forms turn an empty string
' into a database null. The nested Where and Aggregate clauses register parameters on the entity's
' Query, and FlushData discards both clause objects so later reads rebuild them.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so only a derived class can be created, and every column accessor is
''' Overridable so that subclass can replace it.
''' </summary>
Public MustInherit Class _TBLASIGNACIONES
    Inherits SqlClientEntity

    ''' <summary>
    ''' QuerySource and MappingName both get the bare table name, while the stored-procedure names
    ''' below add the SchemaStoredProcedure prefix instead.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "TBLASIGNACIONES"
        Me.MappingName = "TBLASIGNACIONES"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds equality filters on the owning entity's Query. Each column property caches one
    ''' WhereParameter, so reading Where.CODIGO twice registers the condition once and returns the
    ''' same object both times.
    ''' </summary>
    Public Class WhereClause

#Region "TearOff's"
        ''' <summary>
        ''' Unlike the cached properties, each read here builds a new WhereParameter and appends it
        ''' to the Query, so two reads of TearOff.CODIGO yield two separate conditions on the same
        ''' column.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
	
            Public ReadOnly Property CODIGO() As WhereParameter
                Get
                    ' The condition is keyed by column name, carries a fresh @CODIGO parameter
                    ' from Parameters, and starts with the Equal operand.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
                    ' Registration happens inside the getter, so merely reading this property
                    ' changes the pending query.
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

            Public ReadOnly Property PORCENTAJE() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.PORCENTAJE, Parameters.PORCENTAJE, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property


            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' Fills the cache from TearOff on the first read only. The cache lasts until
        ''' WhereClauseReset, or until FlushData discards the whole clause.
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

        Public ReadOnly Property PORCENTAJE() As WhereParameter 
            Get
                If _PORCENTAJE_W Is Nothing Then
                    _PORCENTAJE_W = TearOff.PORCENTAJE
                End If
                Return _PORCENTAJE_W
            End Get
        End Property

	Private _CODIGO_W As WhereParameter = Nothing
	Private _NOMBRE_W As WhereParameter = Nothing
	Private _PORCENTAJE_W As WhereParameter = Nothing


        ''' <summary>
        ''' Clears the three caches and the Query's where parameters as a pair. Clearing only the
        ''' caches would leave old conditions in the Query, and flushing only the Query would leave
        ''' the cached properties returning parameters that are no longer registered.
        ''' </summary>
        Public Sub WhereClauseReset()

		_CODIGO_W = nothing
		_NOMBRE_W = nothing
		_PORCENTAJE_W = nothing
            Me._entity.Query.FlushWhereParameters()
	
        End Sub
	
        ''' <summary>
        ''' The entity whose Query receives every where parameter; the tear-off reaches it through
        ''' its clause.
        ''' </summary>
        Private _entity as BusinessEntity
    	
        Public Sub New(ByVal entity as BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' A single tear-off per clause is created on first use and reused after that. Its
        ''' properties still add a new parameter on every read.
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
    ''' Follows the WhereClause pattern for aggregates. The cached properties add one
    ''' AggregateParameter per column per clause, TearOff adds a new one on every read, and
    ''' AggregateClauseReset clears the caches together with the Query's aggregate list.
    ''' </summary>
    Public Class AggregateClause


#Region "AggregateParameter TearOff's"
    Public class TearOffAggregateParameter


        Public Sub New(ByVal clause As AggregateClause)
            Me._clause = clause
        End Sub
		
	
        Public ReadOnly Property CODIGO() As AggregateParameter
            Get
                ' The local is named where but holds an AggregateParameter, built from the column
                ' name and a fresh parameter without any operand.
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

        Public ReadOnly Property PORCENTAJE() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.PORCENTAJE, Parameters.PORCENTAJE)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


        Private _clause as AggregateClause
    End Class
#End Region	

        ''' <summary>
        ''' The first read registers the aggregate through TearOff; later reads reuse it without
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

        Public ReadOnly Property PORCENTAJE() As AggregateParameter 
            Get
                If _PORCENTAJE_W Is Nothing Then
                    _PORCENTAJE_W = TearOff.PORCENTAJE
                End If
                Return _PORCENTAJE_W
            End Get
        End Property

	Private _CODIGO_W As AggregateParameter = Nothing
	Private _NOMBRE_W As AggregateParameter = Nothing
	Private _PORCENTAJE_W As AggregateParameter = Nothing

	
        ''' <summary>
        ''' The caches and the Query's aggregate parameters must be reset together, for the same
        ''' reason as WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

		_CODIGO_W = nothing
		_NOMBRE_W = nothing
		_PORCENTAJE_W = nothing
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
	''' Created on demand with Me as its entity, so every where parameter lands on this entity's
	''' Query.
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
	''' Created on demand like _whereClause, and likewise bound to this entity.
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
    ''' Only forwards to the base AddNew, adding nothing of its own.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
		
    End Sub
	
    ''' <summary>
    ''' Both clause objects are dropped before the base flush. The next Where or Aggregate read then
    ''' builds a new clause with empty caches instead of returning a parameter cached before the
    ''' flush.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing		
        MyBase.FlushData()
    End Sub
		
	
    ''' <summary>
    ''' Passes Nothing as the parameter list because the LoadAll procedure takes no arguments. The
    ''' Boolean result is whatever the base LoadFromSql returns.
    ''' </summary>
    Public Function LoadAll() As Boolean
    
        Dim parameters As ListDictionary = Nothing
        	
        	
        ' The brackets enclose the concatenated schema prefix and procedure name as one string.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLASIGNACIONESLoadAll]", parameters, CommandType.StoredProcedure)
        
    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_TBLASIGNACIONES.Parameters.CODIGO, CODIGO)

        
        
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLASIGNACIONESLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function

    ''' <summary>
    ''' Insert and update both use CreateParameters, so each procedure receives all three columns.
    ''' No connection is set on the returned command.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand
    
        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLASIGNACIONESInsert]" 
    
        CreateParameters(cmd)
    
        Return cmd
        
    End Function
	
    Protected Overrides Function GetUpdateCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLASIGNACIONESUpdate]" 
    
        CreateParameters(cmd) 
    
        Return cmd
        
    End Function	
	
    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = New SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLASIGNACIONESDelete]"

        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current

        Return cmd
        
    End Function	
	
    ''' <summary>
    ''' Every parameter comes from a fresh Parameters instance, which matters because an ADO.NET
    ''' SqlParameter can belong to only one parameter collection at a time. SourceColumn with the
    ''' Current version lets the adapter fill each value from the row being saved.
    ''' </summary>
    Private Sub CreateParameters(ByVal cmd As SqlCommand)
    
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NOMBRE)
        p.SourceColumn = ColumnNames.NOMBRE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.PORCENTAJE)
        p.SourceColumn = ColumnNames.PORCENTAJE
        p.SourceVersion = DataRowVersion.Current

    End Sub	
	
	
    ''' <summary>
    ''' The typed accessors pass the column name to the base Get and Set helpers, so they act on
    ''' whatever row the base entity holds as current.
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
    ''' PORCENTAJE is a Decimal. What a null column yields here depends on the base GetDecimal, so
    ''' code that may meet nulls can read s_PORCENTAJE instead.
    ''' </summary>
    Public Overridable Property PORCENTAJE As Decimal
        Get
            Return MyBase.GetDecimal(ColumnNames.PORCENTAJE)
        End Get
        Set(ByVal Value As Decimal)
            MyBase.SetDecimal(ColumnNames.PORCENTAJE, Value)
        End Set
    End Property


    ''' <summary>
    ''' Null and empty map to each other: a null column reads as an empty string. Assigning an empty
    ''' string, or Nothing, which VB's = treats as equal to it, sets the column to null instead of
    ''' storing text.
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
                ' The base conversion's result is written back through the typed CODIGO property,
                ' so a subclass override of CODIGO also sees string-form assignments.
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
    ''' Example: s_PORCENTAJE = "" nulls the column, and a later read returns "". s_PORCENTAJE =
    ''' "12.5" takes the Else branch, where the result of the base SetDecimalAsString is assigned to
    ''' PORCENTAJE.
    ''' </summary>
    Public Overridable Property s_PORCENTAJE As String
        Get
            If Me.IsColumnNull(ColumnNames.PORCENTAJE) then
                Return String.Empty
            Else
                Return MyBase.GetDecimalAsString(ColumnNames.PORCENTAJE)
            End If
        End Get
        Set(ByVal Value As String)
            If String.Empty = value Then
                Me.SetColumnNull(ColumnNames.PORCENTAJE)
            Else
                PORCENTAJE = MyBase.SetDecimalAsString(ColumnNames.PORCENTAJE, Value)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Each property returns a new SqlParameter on every read, so no two commands share a parameter
    ''' object. The VarChar sizes are 3 for CODIGO and 4000 for NOMBRE; PORCENTAJE is Decimal with
    ''' size 0 and no precision or scale set here.
    ''' </summary>
    Protected class Parameters 
        
        Public Shared ReadOnly Property CODIGO As SqlParameter
            Get
                Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 3)
            End Get
        End Property
    
        Public Shared ReadOnly Property NOMBRE As SqlParameter
            Get
                Return New SqlParameter("@NOMBRE", SqlDbType.VarChar, 4000)
            End Get
        End Property
    
        Public Shared ReadOnly Property PORCENTAJE As SqlParameter
            Get
                Return New SqlParameter("@PORCENTAJE", SqlDbType.Decimal, 0)
            End Get
        End Property
    
    End Class
	
	
    Public Class ColumnNames
	
        ''' <summary>
        ''' Builds the shared Hashtable on the first call. Because column and property names
        ''' coincide, it maps each column name to itself. An unknown name yields Nothing from the
        ''' Hashtable, and CStr passes that on as Nothing.
        ''' </summary>
        Public Shared Function ToPropertyName(ByVal columnName As String) As String

		If ht Is Nothing Then
				
			ht = new Hashtable
				
			ht(ColumnNames.CODIGO) = ColumnNames.CODIGO
			ht(ColumnNames.NOMBRE) = ColumnNames.NOMBRE
			ht(ColumnNames.PORCENTAJE) = ColumnNames.PORCENTAJE
			
		End If
		
		Return CStr(ht(columnName))
            
        End Function
	
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const PORCENTAJE As String = "PORCENTAJE"


        Private Shared ht As Hashtable = Nothing        
    End Class
	
    Public Class PropertyNames
	
        ''' <summary>
        ''' Uses the same lazily built shared table, mapping property names to column names. Lookups
        ''' use Hashtable's default string keys, so they are exact and case-sensitive.
        ''' </summary>
        Public Shared Function ToColumnName(ByVal propertyName As String) As String

		If ht Is Nothing Then
				
			ht = new Hashtable
				
			ht(PropertyNames.CODIGO) = ColumnNames.CODIGO
			ht(PropertyNames.NOMBRE) = ColumnNames.NOMBRE
			ht(PropertyNames.PORCENTAJE) = ColumnNames.PORCENTAJE
			
		End If
		
		Return CStr(ht(propertyName))
            
        End Function

        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const PORCENTAJE As String = "PORCENTAJE"


        Private Shared ht As Hashtable = Nothing        
    End Class
	
    ''' <summary>
    ''' Holds the names of the s_ string-form properties, for code that refers to those properties
    ''' by name.
    ''' </summary>
    Public Class StringPropertyNames

        Public Const CODIGO As String = "s_CODIGO"
        Public Const NOMBRE As String = "s_NOMBRE"
        Public Const PORCENTAJE As String = "s_PORCENTAJE"

    End Class
	
End Class
