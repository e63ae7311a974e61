' Maps the TBLDANE table to a typed entity on the MyGeneration dOOdads SqlClientEntity base,
' loading and saving rows through stored procedures named after the table. Loads call LoadFromSql
' with a ListDictionary keyed by SqlParameter objects from the nested Parameters class, and saves
' get insert, update and delete commands whose parameters are bound to columns by name. Column
' values are read and written through typed properties and through s_ properties that turn null
' into an empty string. The Where and Aggregate clauses are created lazily per entity and register
' WhereParameter and AggregateParameter objects with the entity's Query. FlushData drops both
' clause objects, so later conditions start from new clause objects.
Imports System.Data.SqlClient
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers use a derived class; every column access passes a ColumnNames
''' constant, so renaming a column means changing that constant and the matching stored procedure
''' parameters together.
''' </summary>
Public MustInherit Class _TBLDANE
    Inherits MyGeneration.dOOdads.SqlClientEntity

#Region "Load Methods"

    ''' <summary>
    ''' QuerySource and MappingName are both set to the table name, so dynamic queries and mapping
    ''' point at the same table.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "TBLDANE"
        Me.MappingName = "TBLDANE"
    End Sub

    Public Overrides Sub AddNew()
        MyBase.AddNew()

    End Sub

    ''' <summary>
    ''' The cached clause objects are cleared before the base flush so that the next read of Where
    ''' or Aggregate builds a new clause, and its per-column caches start empty instead of handing
    ''' back parameters from the previous query.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing
        MyBase.FlushData()
    End Sub

    ''' <summary>
    ''' Passes no parameter list, since the load-all procedure takes none, and returns whatever
    ''' LoadFromSql reports.
    ''' </summary>
    Public Function LoadAll() As Boolean
        
        Dim p As ListDictionary = nothing


        ' The procedure name is wrapped in brackets with SchemaStoredProcedure placed in front of
        ' it, and the same pattern is used for every procedure in this class.
        return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDANELoadAll]", p, CommandType.StoredProcedure)
    End Function

	
    ''' <summary>
    ''' Loads the row or rows whose CODIGO matches the given value through the primary-key
    ''' procedure; the value is passed as a string, matching the VarChar(5) parameter.
    ''' </summary>
    Public Overridable  Function LoadByPrimaryKey(  CODIGO As String) As Boolean

        Dim p As ListDictionary = new ListDictionary

        ' The dictionary key is a new SqlParameter from Parameters and the value is what gets
        ' sent, so the parameter name @CODIGO must match the procedure's own parameter.
        p.Add(Parameters.CODIGO, CODIGO)

        return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLDANELoadByPrimaryKey]", p, CommandType.StoredProcedure)
    End Function

#End Region
	
#Region "Parameters"
    ''' <summary>
    ''' Each property returns a new SqlParameter on every read, because an ADO.NET parameter can
    ''' belong to only one command's collection at a time; the insert and update commands each need
    ''' their own instances. The sizes (5, 2, 500, 3, 500) set the declared VarChar length of each
    ''' parameter.
    ''' </summary>
    Protected class Parameters 
		
        Public Shared ReadOnly Property CODIGO As SqlParameter
            Get
                Return New SqlParameter("@CODIGO", SqlDbType.VarChar, 5)
            End Get
        End Property
		
        Public Shared ReadOnly Property CODIGODEPARTAMENTO As SqlParameter
            Get
                Return New SqlParameter("@CODIGODEPARTAMENTO", SqlDbType.VarChar, 2)
            End Get
        End Property
		
        Public Shared ReadOnly Property NOMBREDEPARTAMENTO As SqlParameter
            Get
                Return New SqlParameter("@NOMBREDEPARTAMENTO", SqlDbType.VarChar, 500)
            End Get
        End Property
		
        Public Shared ReadOnly Property CODIGOMUNICIPIO As SqlParameter
            Get
                Return New SqlParameter("@CODIGOMUNICIPIO", SqlDbType.VarChar, 3)
            End Get
        End Property
		
        Public Shared ReadOnly Property NOMBREMUNICIPIO As SqlParameter
            Get
                Return New SqlParameter("@NOMBREMUNICIPIO", SqlDbType.VarChar, 500)
            End Get
        End Property
		
    End Class
#End Region	

#Region "Where Clause"
    ''' <summary>
    ''' Collects equality conditions for the entity's Query; it keeps a back-reference to the entity
    ''' so the tear-off can reach its Query.
    ''' </summary>
    Public class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        ''' <summary>
        ''' Created once per clause and reused, and it holds a reference back to this clause so it
        ''' can read the private _entity field.
        ''' </summary>
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                if _tearOff Is Nothing then
                    _tearOff = new TearOffWhereParameter(Me)
                end if

                return _tearOff
            End Get
        End Property

        ''' <summary>
        ''' The first read creates and registers one condition through TearOff, and later reads
        ''' return that same object. Setting a value twice on CODIGO therefore changes one condition
        ''' instead of adding two; use TearOff.CODIGO directly to add a second condition on the same
        ''' column.
        ''' </summary>
        Public ReadOnly Property CODIGO() As WhereParameter 
            Get
                If _CODIGO_W Is Nothing Then
                    _CODIGO_W = TearOff.CODIGO
                End If
                Return _CODIGO_W
            End Get
        End Property

        Public ReadOnly Property CODIGODEPARTAMENTO() As WhereParameter 
            Get
                If _CODIGODEPARTAMENTO_W Is Nothing Then
                    _CODIGODEPARTAMENTO_W = TearOff.CODIGODEPARTAMENTO
                End If
                Return _CODIGODEPARTAMENTO_W
            End Get
        End Property

        Public ReadOnly Property NOMBREDEPARTAMENTO() As WhereParameter 
            Get
                If _NOMBREDEPARTAMENTO_W Is Nothing Then
                    _NOMBREDEPARTAMENTO_W = TearOff.NOMBREDEPARTAMENTO
                End If
                Return _NOMBREDEPARTAMENTO_W
            End Get
        End Property

        Public ReadOnly Property CODIGOMUNICIPIO() As WhereParameter 
            Get
                If _CODIGOMUNICIPIO_W Is Nothing Then
                    _CODIGOMUNICIPIO_W = TearOff.CODIGOMUNICIPIO
                End If
                Return _CODIGOMUNICIPIO_W
            End Get
        End Property

        Public ReadOnly Property NOMBREMUNICIPIO() As WhereParameter 
            Get
                If _NOMBREMUNICIPIO_W Is Nothing Then
                    _NOMBREMUNICIPIO_W = TearOff.NOMBREMUNICIPIO
                End If
                Return _NOMBREMUNICIPIO_W
            End Get
        End Property

        ''' <summary>
        ''' Per-column caches; a Nothing value means no condition has been registered through the
        ''' cached property since the last reset.
        ''' </summary>
        Private _CODIGO_W As WhereParameter = nothing
        Private _CODIGODEPARTAMENTO_W As WhereParameter = nothing
        Private _NOMBREDEPARTAMENTO_W As WhereParameter = nothing
        Private _CODIGOMUNICIPIO_W As WhereParameter = nothing
        Private _NOMBREMUNICIPIO_W As WhereParameter = nothing

        ''' <summary>
        ''' Clears the caches and flushes the Query's where parameters together. Clearing only the
        ''' caches would leave old conditions in the query, and flushing only the query would leave
        ''' the properties returning parameters the query no longer holds.
        ''' </summary>
        Public Sub WhereClauseReset()

        _CODIGO_W = Nothing
        _CODIGODEPARTAMENTO_W = Nothing
        _NOMBREDEPARTAMENTO_W = Nothing
        _CODIGOMUNICIPIO_W = Nothing
        _NOMBREMUNICIPIO_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
	
        ''' <summary>
        ''' The entity whose Query receives the parameters; it is the Me passed by the outer Where
        ''' property.
        ''' </summary>
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter

    ''' <summary>
    ''' Unlike the cached properties, each read here builds and registers a brand-new condition, so
    ''' reading TearOff.CODIGO twice adds two conditions on CODIGO.
    ''' </summary>
    Public class TearOffWhereParameter

        Public Sub New(ByVal clause As WhereClause)
            Me._clause = clause
        End Sub
	
        Public ReadOnly Property CODIGO() As WhereParameter
            Get
                ' Every condition starts with the Equal operand and carries a fresh SqlParameter
                ' of the column's type and size.
                Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
                ' Registration happens inside the getter, so merely reading the property adds the
                ' condition to the query even if its value is never set.
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property CODIGODEPARTAMENTO() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGODEPARTAMENTO, Parameters.CODIGODEPARTAMENTO, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property NOMBREDEPARTAMENTO() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBREDEPARTAMENTO, Parameters.NOMBREDEPARTAMENTO, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property CODIGOMUNICIPIO() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGOMUNICIPIO, Parameters.CODIGOMUNICIPIO, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property NOMBREMUNICIPIO() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.NOMBREMUNICIPIO, Parameters.NOMBREMUNICIPIO, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property


        Private _clause as WhereClause
    End Class
    End Class

    ''' <summary>
    ''' Lazily creates one WhereClause per entity; FlushData resets the field to Nothing so a new
    ''' one is built on the next read.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

        Private _whereClause As WhereClause = nothing
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate parameters: the same lazy caching, tear-off and reset
    ''' rules apply, but it uses the entity's aggregate parameter list instead of its where list.
    ''' </summary>
    Public class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
		
        Public ReadOnly Property TearOff As TearOffAggregateParameter
            Get
                if _tearOff Is Nothing then
                    _tearOff = new TearOffAggregateParameter(Me)
                end if

                return _tearOff
            End Get
        End Property

        Public ReadOnly Property CODIGO() As AggregateParameter 
            Get
                If _CODIGO_W Is Nothing Then
                    _CODIGO_W = TearOff.CODIGO
                End If
                Return _CODIGO_W
            End Get
        End Property

        Public ReadOnly Property CODIGODEPARTAMENTO() As AggregateParameter 
            Get
                If _CODIGODEPARTAMENTO_W Is Nothing Then
                    _CODIGODEPARTAMENTO_W = TearOff.CODIGODEPARTAMENTO
                End If
                Return _CODIGODEPARTAMENTO_W
            End Get
        End Property

        Public ReadOnly Property NOMBREDEPARTAMENTO() As AggregateParameter 
            Get
                If _NOMBREDEPARTAMENTO_W Is Nothing Then
                    _NOMBREDEPARTAMENTO_W = TearOff.NOMBREDEPARTAMENTO
                End If
                Return _NOMBREDEPARTAMENTO_W
            End Get
        End Property

        Public ReadOnly Property CODIGOMUNICIPIO() As AggregateParameter 
            Get
                If _CODIGOMUNICIPIO_W Is Nothing Then
                    _CODIGOMUNICIPIO_W = TearOff.CODIGOMUNICIPIO
                End If
                Return _CODIGOMUNICIPIO_W
            End Get
        End Property

        Public ReadOnly Property NOMBREMUNICIPIO() As AggregateParameter 
            Get
                If _NOMBREMUNICIPIO_W Is Nothing Then
                    _NOMBREMUNICIPIO_W = TearOff.NOMBREMUNICIPIO
                End If
                Return _NOMBREMUNICIPIO_W
            End Get
        End Property

        Private _CODIGO_W As AggregateParameter = nothing
        Private _CODIGODEPARTAMENTO_W As AggregateParameter = nothing
        Private _NOMBREDEPARTAMENTO_W As AggregateParameter = nothing
        Private _CODIGOMUNICIPIO_W As AggregateParameter = nothing
        Private _NOMBREMUNICIPIO_W As AggregateParameter = nothing

        ''' <summary>
        ''' As with WhereClauseReset, the caches and the Query's aggregate parameters are cleared
        ''' together so the two stay consistent.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _CODIGO_W = Nothing
        _CODIGODEPARTAMENTO_W = Nothing
        _NOMBREDEPARTAMENTO_W = Nothing
        _CODIGOMUNICIPIO_W = Nothing
        _NOMBREMUNICIPIO_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub
	
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter

    ''' <summary>
    ''' Each read builds a new AggregateParameter from the column name and a fresh SqlParameter and
    ''' adds it to the Query, so repeated reads add repeated aggregates.
    ''' </summary>
    Public class TearOffAggregateParameter

        Public Sub New(ByVal clause As AggregateClause)
            Me._clause = clause
        End Sub
	
        Public ReadOnly Property CODIGO() As AggregateParameter
            Get
                ' No operand is passed, unlike the where tear-off; the local is named where but
                ' holds an aggregate parameter.
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGO, Parameters.CODIGO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property CODIGODEPARTAMENTO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGODEPARTAMENTO, Parameters.CODIGODEPARTAMENTO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property NOMBREDEPARTAMENTO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NOMBREDEPARTAMENTO, Parameters.NOMBREDEPARTAMENTO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property CODIGOMUNICIPIO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.CODIGOMUNICIPIO, Parameters.CODIGOMUNICIPIO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property NOMBREMUNICIPIO() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.NOMBREMUNICIPIO, Parameters.NOMBREMUNICIPIO)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


        Private _clause as AggregateClause
    End Class
    End Class

    ''' <summary>
    ''' Built on first read with Me as its entity and dropped by FlushData, just like Where.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

		Private _aggregateClause As AggregateClause = nothing
#End Region	

#Region "Sql Methods"
	''' <summary>
	''' Builds the insert command for the base class's save; all five columns are bound by
	''' CreateParameters, so the insert procedure must accept all five parameters by these names.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDANEInsert]"
		
		CreateParameters(cmd)

	    Return cmd 
	
	End Function
	
	''' <summary>
	''' Uses the same five bindings as insert, so the update procedure receives CODIGO with the
	''' row's current value along with the other columns.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDANEUpdate]"
		
		CreateParameters(cmd)

	    Return cmd 
	
	End Function
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand
	
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLDANEDelete]"
		
	    Dim p As SqlParameter
		' SourceColumn tells a data adapter which row column to read the value from, and
		' SourceVersion Current picks the row's current value rather than its original one.
		p = cmd.Parameters.Add(Parameters.CODIGO)
		p.SourceColumn = ColumnNames.CODIGO
		p.SourceVersion = DataRowVersion.Current


	    Return cmd 
	
	End Function	
	
	''' <summary>
	''' Binds each parameter to its column by name with the Current row version, so the adapter
	''' fills the values from each changed row; insert and update share this list, and adding a
	''' column means adding it here and in Parameters.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
	    Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.CODIGO)
	    p.SourceColumn = ColumnNames.CODIGO
	    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CODIGODEPARTAMENTO)
	    p.SourceColumn = ColumnNames.CODIGODEPARTAMENTO
	    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBREDEPARTAMENTO)
	    p.SourceColumn = ColumnNames.NOMBREDEPARTAMENTO
	    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.CODIGOMUNICIPIO)
	    p.SourceColumn = ColumnNames.CODIGOMUNICIPIO
	    p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.NOMBREMUNICIPIO)
	    p.SourceColumn = ColumnNames.NOMBREMUNICIPIO
	    p.SourceVersion = DataRowVersion.Current


	End Sub	
	
#End Region	
	
#Region "Properties" 
	    ''' <summary>
	    ''' Typed accessors read and write the entity's current row through the base GetString and
	    ''' SetString, keyed by the ColumnNames constants.
	    ''' </summary>
	    Public Overridable Property CODIGO As String
	        Get
	            Return MyBase.GetString(ColumnNames.CODIGO)
	        End Get
	        Set(ByVal Value As String)
	            MyBase.SetString(ColumnNames.CODIGO, Value)
	        End Set
	    End Property

	    Public Overridable Property CODIGODEPARTAMENTO As String
	        Get
	            Return MyBase.GetString(ColumnNames.CODIGODEPARTAMENTO)
	        End Get
	        Set(ByVal Value As String)
	            MyBase.SetString(ColumnNames.CODIGODEPARTAMENTO, Value)
	        End Set
	    End Property

	    Public Overridable Property NOMBREDEPARTAMENTO As String
	        Get
	            Return MyBase.GetString(ColumnNames.NOMBREDEPARTAMENTO)
	        End Get
	        Set(ByVal Value As String)
	            MyBase.SetString(ColumnNames.NOMBREDEPARTAMENTO, Value)
	        End Set
	    End Property

	    Public Overridable Property CODIGOMUNICIPIO As String
	        Get
	            Return MyBase.GetString(ColumnNames.CODIGOMUNICIPIO)
	        End Get
	        Set(ByVal Value As String)
	            MyBase.SetString(ColumnNames.CODIGOMUNICIPIO, Value)
	        End Set
	    End Property

	    Public Overridable Property NOMBREMUNICIPIO As String
	        Get
	            Return MyBase.GetString(ColumnNames.NOMBREMUNICIPIO)
	        End Get
	        Set(ByVal Value As String)
	            MyBase.SetString(ColumnNames.NOMBREMUNICIPIO, Value)
	        End Set
	    End Property


#End Region  
	
#Region "String Properties" 

	    ''' <summary>
	    ''' The getter returns String.Empty for a null column instead of passing the null on, so
	    ''' bound controls always receive a string.
	    ''' </summary>
	    Public Overridable Property s_CODIGO As String
	        Get
	            If Me.IsColumnNull(ColumnNames.CODIGO) Then
	                Return String.Empty
	            Else
	                Return MyBase.GetStringAsString(ColumnNames.CODIGO)
	            End If
	        End Get
	        Set(ByVal Value As String)
	            ' VB string equality treats Nothing as equal to an empty string, so assigning
	            ' either Nothing or "" stores a database null rather than an empty value.
	            If String.Empty = value Then
	                Me.SetColumnNull(ColumnNames.CODIGO)
	            Else
	                ' The result of SetStringAsString is written through the typed CODIGO
	                ' property, so the final store goes through SetString as it does for direct
	                ' assignments.
	                Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, Value)
	            End If
	        End Set
	    End Property

	    ''' <summary>
	    ''' Same null and empty-string rules as s_CODIGO, applied to CODIGODEPARTAMENTO.
	    ''' </summary>
	    Public Overridable Property s_CODIGODEPARTAMENTO As String
	        Get
	            If Me.IsColumnNull(ColumnNames.CODIGODEPARTAMENTO) Then
	                Return String.Empty
	            Else
	                Return MyBase.GetStringAsString(ColumnNames.CODIGODEPARTAMENTO)
	            End If
	        End Get
	        Set(ByVal Value As String)
	            If String.Empty = value Then
	                Me.SetColumnNull(ColumnNames.CODIGODEPARTAMENTO)
	            Else
	                Me.CODIGODEPARTAMENTO = MyBase.SetStringAsString(ColumnNames.CODIGODEPARTAMENTO, Value)
	            End If
	        End Set
	    End Property

	    ''' <summary>
	    ''' Same rules applied to NOMBREDEPARTAMENTO: a null column reads as "" and assigning "" or
	    ''' Nothing stores null.
	    ''' </summary>
	    Public Overridable Property s_NOMBREDEPARTAMENTO As String
	        Get
	            If Me.IsColumnNull(ColumnNames.NOMBREDEPARTAMENTO) Then
	                Return String.Empty
	            Else
	                Return MyBase.GetStringAsString(ColumnNames.NOMBREDEPARTAMENTO)
	            End If
	        End Get
	        Set(ByVal Value As String)
	            If String.Empty = value Then
	                Me.SetColumnNull(ColumnNames.NOMBREDEPARTAMENTO)
	            Else
	                Me.NOMBREDEPARTAMENTO = MyBase.SetStringAsString(ColumnNames.NOMBREDEPARTAMENTO, Value)
	            End If
	        End Set
	    End Property

	    ''' <summary>
	    ''' Same rules applied to CODIGOMUNICIPIO.
	    ''' </summary>
	    Public Overridable Property s_CODIGOMUNICIPIO As String
	        Get
	            If Me.IsColumnNull(ColumnNames.CODIGOMUNICIPIO) Then
	                Return String.Empty
	            Else
	                Return MyBase.GetStringAsString(ColumnNames.CODIGOMUNICIPIO)
	            End If
	        End Get
	        Set(ByVal Value As String)
	            If String.Empty = value Then
	                Me.SetColumnNull(ColumnNames.CODIGOMUNICIPIO)
	            Else
	                Me.CODIGOMUNICIPIO = MyBase.SetStringAsString(ColumnNames.CODIGOMUNICIPIO, Value)
	            End If
	        End Set
	    End Property

	    ''' <summary>
	    ''' Same rules applied to NOMBREMUNICIPIO.
	    ''' </summary>
	    Public Overridable Property s_NOMBREMUNICIPIO As String
	        Get
	            If Me.IsColumnNull(ColumnNames.NOMBREMUNICIPIO) Then
	                Return String.Empty
	            Else
	                Return MyBase.GetStringAsString(ColumnNames.NOMBREMUNICIPIO)
	            End If
	        End Get
	        Set(ByVal Value As String)
	            If String.Empty = value Then
	                Me.SetColumnNull(ColumnNames.NOMBREMUNICIPIO)
	            Else
	                Me.NOMBREMUNICIPIO = MyBase.SetStringAsString(ColumnNames.NOMBREMUNICIPIO, Value)
	            End If
	        End Set
	    End Property


#End Region  	

#Region "Columns Struct"
	''' <summary>
	''' Constants for the table's column names, used as the keys for every column read, write and
	''' parameter binding in this class.
	''' </summary>
	Public class ColumnNames
		
	        Public Const CODIGO As String = "CODIGO"
	        Public Const CODIGODEPARTAMENTO As String = "CODIGODEPARTAMENTO"
	        Public Const NOMBREDEPARTAMENTO As String = "NOMBREDEPARTAMENTO"
	        Public Const CODIGOMUNICIPIO As String = "CODIGOMUNICIPIO"
	        Public Const NOMBREMUNICIPIO As String = "NOMBREMUNICIPIO"

		''' <summary>
		''' Builds its lookup table on first call and reuses it afterwards. Column and property
		''' names are identical here, so the mapping returns its input, for example "CODIGO" gives
		''' "CODIGO"; the Hashtable lookup is case-sensitive, so "codigo" or an unknown name gives
		''' Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
				
					ht(CODIGO) = ColumnNames.CODIGO
					ht(CODIGODEPARTAMENTO) = ColumnNames.CODIGODEPARTAMENTO
					ht(NOMBREDEPARTAMENTO) = ColumnNames.NOMBREDEPARTAMENTO
					ht(CODIGOMUNICIPIO) = ColumnNames.CODIGOMUNICIPIO
					ht(NOMBREMUNICIPIO) = ColumnNames.NOMBREMUNICIPIO

			End If
			
			' A missing key makes the Hashtable return Nothing, and CType passes that Nothing
			' through as a null string instead of throwing.
			Return CType(ht(columnName), String)
			
		End Function
		
		''' <summary>
		''' Shared by all callers and filled lazily on the first call; it is separate from the table
		''' used by PropertyNames.
		''' </summary>
		Shared Private ht As Hashtable = Nothing		

	End Class
	''' <summary>
	''' Names of the typed properties, for code that refers to properties by string.
	''' </summary>
	Public class PropertyNames
		
	        Public Const CODIGO As String = "CODIGO"
	        Public Const CODIGODEPARTAMENTO As String = "CODIGODEPARTAMENTO"
	        Public Const NOMBREDEPARTAMENTO As String = "NOMBREDEPARTAMENTO"
	        Public Const CODIGOMUNICIPIO As String = "CODIGOMUNICIPIO"
	        Public Const NOMBREMUNICIPIO As String = "NOMBREMUNICIPIO"

		''' <summary>
		''' The reverse lookup of ToPropertyName; it keeps its own lazily built table and also
		''' returns Nothing for names it does not know.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then

                ht = new Hashtable
				
					ht(CODIGO) = ColumnNames.CODIGO
					ht(CODIGODEPARTAMENTO) = ColumnNames.CODIGODEPARTAMENTO
					ht(NOMBREDEPARTAMENTO) = ColumnNames.NOMBREDEPARTAMENTO
					ht(CODIGOMUNICIPIO) = ColumnNames.CODIGOMUNICIPIO
					ht(NOMBREMUNICIPIO) = ColumnNames.NOMBREMUNICIPIO

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function

		Shared Private ht As Hashtable = Nothing
		
	End Class	
	''' <summary>
	''' Names of the s_ string properties, which add the prefix to the column name, so "s_CODIGO"
	''' names the null-to-empty accessor for CODIGO.
	''' </summary>
	Public class StringPropertyNames
		
	        Public Const CODIGO As String = "s_CODIGO"
	        Public Const CODIGODEPARTAMENTO As String = "s_CODIGODEPARTAMENTO"
	        Public Const NOMBREDEPARTAMENTO As String = "s_NOMBREDEPARTAMENTO"
	        Public Const CODIGOMUNICIPIO As String = "s_CODIGOMUNICIPIO"
	        Public Const NOMBREMUNICIPIO As String = "s_NOMBREMUNICIPIO"

	End Class		
#End Region	
	
End Class
