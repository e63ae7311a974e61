' Maps the control10 table onto a dOOdads SqlClientEntity and leaves a concrete subclass to finish
' it. Loads and writes all go through stored procedures whose names are built from
' SchemaStoredProcedure, and the write commands bind each parameter to a row column through
' SourceColumn. Typed properties read and write the current row through the base getters and
' setters, while the s_ properties exchange text and treat an empty string as a database null.
' Where and Aggregate lazily build clause objects that push parameters into the entity's Query,
' and FlushData drops both so that later access starts fresh.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

''' <summary>
''' Declared MustInherit, so callers work with a derived class; the nested classes below reach back
''' into this one for column names and parameters.
''' </summary>
Public MustInherit Class _control10
    Inherits SqlClientEntity

    ''' <summary>
    ''' Both the query source and the mapping name are the table name, set before any load so the
    ''' base class has them when it builds or maps a query.
    ''' </summary>
    Public Sub New()
        Me.QuerySource = "control10"
        Me.MappingName = "control10"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Builds filter conditions on the owning entity's Query, one WhereParameter per column access,
    ''' each defaulting to the Equal operand.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' The tear-off object is created once per clause and shared by every cached property
        ''' below.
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
        ''' Caches the first parameter it creates, so repeated access edits one condition instead of
        ''' adding another; use TearOff.Mes when a second condition on the same column is wanted.
        ''' </summary>
        Public ReadOnly Property Mes() As WhereParameter
            Get
                If _Mes_W Is Nothing Then
                    _Mes_W = TearOff.Mes
                End If
                Return _Mes_W
            End Get
        End Property

        Public ReadOnly Property Ano() As WhereParameter
            Get
                If _Ano_W Is Nothing Then
                    _Ano_W = TearOff.Ano
                End If
                Return _Ano_W
            End Get
        End Property

        Public ReadOnly Property Version() As WhereParameter
            Get
                If _Version_W Is Nothing Then
                    _Version_W = TearOff.Version
                End If
                Return _Version_W
            End Get
        End Property

        Public ReadOnly Property Anomescomienzo() As WhereParameter
            Get
                If _Anomescomienzo_W Is Nothing Then
                    _Anomescomienzo_W = TearOff.Anomescomienzo
                End If
                Return _Anomescomienzo_W
            End Get
        End Property

        Public ReadOnly Property Id() As WhereParameter
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        ''' <summary>
        ''' Clears the cached parameters as well as the Query's list. If only the Query were
        ''' flushed, the next access to a cached property would return a parameter that the Query no
        ''' longer holds, and setting its value would change nothing.
        ''' </summary>
        Public Sub WhereClauseReset()

            _Mes_W = Nothing
            _Ano_W = Nothing
            _Version_W = Nothing
            _Anomescomienzo_W = Nothing
            _Id_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
    
        Private _Mes_W As WhereParameter = Nothing
        Private _Ano_W As WhereParameter = Nothing
        Private _Version_W As WhereParameter = Nothing
        Private _Anomescomienzo_W As WhereParameter = Nothing
        Private _Id_W As WhereParameter = Nothing

        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter

        ''' <summary>
        ''' Unlike the cached properties, every get here builds and registers a new parameter. For
        ''' example, reading TearOff.Id twice adds two separate Id conditions to the Query.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
        
            Public ReadOnly Property Mes() As WhereParameter
                Get
                    ' Parameters.Mes returns a fresh SqlParameter on each call, so no two
                    ' WhereParameters share one instance.
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Mes, Parameters.Mes, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Ano() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Ano, Parameters.Ano, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Version() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Version, Parameters.Version, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Anomescomienzo() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Anomescomienzo, Parameters.Anomescomienzo, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Id() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

            ''' <summary>
            ''' Held so the tear-off can reach the clause's private _entity and so the entity's
            ''' Query.
            ''' </summary>
            Private _clause as WhereClause
        End Class
    End Class
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregate columns: a cached property per column plus a tear-off that
    ''' always adds a new AggregateParameter.
    ''' </summary>
    Public Class AggregateClause

        Public Sub New(ByVal entity As BusinessEntity)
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

    
        ''' <summary>
        ''' The first access registers the parameter with the Query, and later accesses return that
        ''' same object.
        ''' </summary>
        Public ReadOnly Property Mes() As AggregateParameter
            Get
                If _Mes_W Is Nothing Then
                    _Mes_W = TearOff.Mes
                End If
                Return _Mes_W
            End Get
        End Property

        Public ReadOnly Property Ano() As AggregateParameter
            Get
                If _Ano_W Is Nothing Then
                    _Ano_W = TearOff.Ano
                End If
                Return _Ano_W
            End Get
        End Property

        Public ReadOnly Property Version() As AggregateParameter
            Get
                If _Version_W Is Nothing Then
                    _Version_W = TearOff.Version
                End If
                Return _Version_W
            End Get
        End Property

        Public ReadOnly Property Anomescomienzo() As AggregateParameter
            Get
                If _Anomescomienzo_W Is Nothing Then
                    _Anomescomienzo_W = TearOff.Anomescomienzo
                End If
                Return _Anomescomienzo_W
            End Get
        End Property

        Public ReadOnly Property Id() As AggregateParameter
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        ''' <summary>
        ''' Resets the caches and the Query's aggregate list together, for the same reason as
        ''' WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

                _Mes_W = Nothing
                _Ano_W = Nothing
                _Version_W = Nothing
                _Anomescomienzo_W = Nothing
                _Id_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub
    
        Private _Mes_W As AggregateParameter = Nothing
        Private _Ano_W As AggregateParameter = Nothing
        Private _Version_W As AggregateParameter = Nothing
        Private _Anomescomienzo_W As AggregateParameter = Nothing
        Private _Id_W As AggregateParameter = Nothing

        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter

        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
        
    
            Public ReadOnly Property Mes() As AggregateParameter
                Get
                    ' No operand is passed, unlike the where parameters; the parameter carries
                    ' only the column name and its SqlParameter.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Mes, Parameters.Mes)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Ano() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Ano, Parameters.Ano)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Version() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Version, Parameters.Version)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Anomescomienzo() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Anomescomienzo, Parameters.Anomescomienzo)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

            Public ReadOnly Property Id() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property


            Private _clause as AggregateClause
        End Class
    End Class
#End Region	

    ''' <summary>
    ''' Only delegates to the base; it is overridden so that subclasses have a hook.
    ''' </summary>
    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub

    ''' <summary>
    ''' Dropping both clause objects makes the next Where or Aggregate access build a new clause
    ''' with empty caches before the base clears the data.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing
        MyBase.FlushData()
    End Sub
    
    		
    ''' <summary>
    ''' A Nothing parameter list means the procedure is called with no arguments. The schema prefix
    ''' goes inside the brackets ahead of the procedure name, and the Boolean result comes straight
    ''' from LoadFromSql.
    ''' </summary>
    Public Function LoadAll() As Boolean
    
        Dim parameters As ListDictionary = Nothing    	

        
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_control10LoadAll]", parameters, CommandType.StoredProcedure)
        
    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_control10.Parameters.Id, Id)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_control10LoadByPrimaryKey]", parameters, CommandType.StoredProcedure)


    End Function

	#Region "Parameters"
    ''' <summary>
    ''' Each property returns a new SqlParameter on every call, which is needed because one
    ''' SqlParameter cannot belong to two SqlParameterCollections. The sizes fix the declared
    ''' widths: Char 2, Char 4, VarChar 10 and Char 6, while the size 0 on the Int parameter is
    ''' ignored for that fixed-size type.
    ''' </summary>
    Protected class Parameters 
		
		Public Shared ReadOnly Property Mes As SqlParameter
			Get
				Return New SqlParameter("@Mes", SqlDbType.Char, 2)
			End Get
		End Property
		
		Public Shared ReadOnly Property Ano As SqlParameter
			Get
				Return New SqlParameter("@Ano", SqlDbType.Char, 4)
			End Get
		End Property
		
		Public Shared ReadOnly Property Version As SqlParameter
			Get
				Return New SqlParameter("@Version", SqlDbType.VarChar, 10)
			End Get
		End Property
		
		Public Shared ReadOnly Property Anomescomienzo As SqlParameter
			Get
				Return New SqlParameter("@Anomescomienzo", SqlDbType.Char, 6)
			End Get
		End Property
		
		Public Shared ReadOnly Property Id As SqlParameter
			Get
				Return New SqlParameter("@Id", SqlDbType.Int, 0)
			End Get
		End Property
		
	End Class
	#End Region	

	#Region "ColumnNames"
    ''' <summary>
    ''' Lower-case names as they appear in the table; these strings are the keys the base getters
    ''' and setters use.
    ''' </summary>
    Public class ColumnNames
		
		Public Const Mes As String = "mes"
		Public Const Ano As String = "ano"
		Public Const Version As String = "version"
		Public Const Anomescomienzo As String = "anomescomienzo"
		Public Const Id As String = "id"

		''' <summary>
		''' Builds the shared lookup on first call. The default Hashtable compares case-sensitively
		''' and returns Nothing for a missing key, so "id" gives "Id", while "Id" or an unknown name
		''' gives Nothing.
		''' </summary>
		Shared Public Function ToPropertyName(ByVal columnName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Mes) = _control10.PropertyNames.Mes
				ht(Ano) = _control10.PropertyNames.Ano
				ht(Version) = _control10.PropertyNames.Version
				ht(Anomescomienzo) = _control10.PropertyNames.Anomescomienzo
				ht(Id) = _control10.PropertyNames.Id

			End If
			
			Return CType(ht(columnName), String)
			
		End Function
		
		Shared Private ht  As Hashtable = nothing		
	End Class
	#End Region	
	
	#Region "PropertyNames"
	''' <summary>
	''' The reverse of ColumnNames: entity property names mapped back to table column names.
	''' </summary>
	Public class PropertyNames
	
		Public Const Mes As String = "Mes"
		Public Const Ano As String = "Ano"
		Public Const Version As String = "Version"
		Public Const Anomescomienzo As String = "Anomescomienzo"
		Public Const Id As String = "Id"
		
		''' <summary>
		''' Uses its own lazily built table, so "Mes" gives "mes", and a lookup in the wrong case
		''' gives Nothing.
		''' </summary>
		Shared Public Function ToColumnName(ByVal propertyName As String) As String

			If ht Is Nothing Then
			
				ht = new Hashtable
				
				ht(Mes) = _control10.ColumnNames.Mes
				ht(Ano) = _control10.ColumnNames.Ano
				ht(Version) = _control10.ColumnNames.Version
				ht(Anomescomienzo) = _control10.ColumnNames.Anomescomienzo
				ht(Id) = _control10.ColumnNames.Id

			End If
			
			Return CType(ht(propertyName), String)
			
		End Function
		
		Shared Private ht  As Hashtable = nothing		
	End Class	
	#End Region		
	
	#Region "StringPropertyNames"
	''' <summary>
	''' Names of the text-typed s_ properties, each being the typed property name with an s_ prefix.
	''' </summary>
	Public class StringPropertyNames
	
			
		Public Const Mes As String = "s_Mes"
		Public Const Ano As String = "s_Ano"
		Public Const Version As String = "s_Version"
		Public Const Anomescomienzo As String = "s_Anomescomienzo"
		Public Const Id As String = "s_Id"
		
	End Class	
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' Reads and writes the column in the current row through the base string accessors, keyed
		''' by the lower-case column name.
		''' </summary>
		Public Overridable Property Mes As String
			Get
				Return MyBase.GetString(ColumnNames.Mes)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Mes, Value)
			End Set
		End Property

		Public Overridable Property Ano As String
			Get
				Return MyBase.GetString(ColumnNames.Ano)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Ano, Value)
			End Set
		End Property

		Public Overridable Property Version As String
			Get
				Return MyBase.GetString(ColumnNames.Version)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Version, Value)
			End Set
		End Property

		Public Overridable Property Anomescomienzo As String
			Get
				Return MyBase.GetString(ColumnNames.Anomescomienzo)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Anomescomienzo, Value)
			End Set
		End Property

		''' <summary>
		''' Id is the only integer column and the one used as the primary key by LoadByPrimaryKey
		''' and the delete command.
		''' </summary>
		Public Overridable Property Id As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' The getter turns a null column into String.Empty, so callers never receive Nothing from
		''' it.
		''' </summary>
		Public Overridable Property s_Mes As String
			Get
				If Me.IsColumnNull(ColumnNames.Mes) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Mes)
				End If
			End Get
			Set(ByVal Value As String)
				' In VB string comparison Nothing equals String.Empty, so both an empty string and
				' Nothing store a database null. Any other text is converted by the base and then
				' assigned through the typed Mes property.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Mes)
				Else
					Me.Mes = MyBase.SetStringAsString(ColumnNames.Mes, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Ano As String
			Get
				If Me.IsColumnNull(ColumnNames.Ano) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Ano)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Ano)
				Else
					Me.Ano = MyBase.SetStringAsString(ColumnNames.Ano, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Version As String
			Get
				If Me.IsColumnNull(ColumnNames.Version) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Version)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Version)
				Else
					Me.Version = MyBase.SetStringAsString(ColumnNames.Version, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Anomescomienzo As String
			Get
				If Me.IsColumnNull(ColumnNames.Anomescomienzo) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Anomescomienzo)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Anomescomienzo)
				Else
					Me.Anomescomienzo = MyBase.SetStringAsString(ColumnNames.Anomescomienzo, Value)
				End If
			End Set
		End Property

		''' <summary>
		''' Text view of the integer Id column, for example 42 is read as "42".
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
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					' SetIntegerAsString converts the text to an Integer, such as "42" to 42, and
					' the value is then stored through the typed Id property.
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property


	#End Region  	

	#Region "Where Clause"
    ''' <summary>
    ''' Created on first access and kept until FlushData clears it, so all filter calls in one query
    ''' share a single clause and its caches.
    ''' </summary>
    Public ReadOnly Property Where As WhereClause
        Get
            If Me._whereClause Is Nothing Then
                Me._whereClause = New WhereClause(Me)
            End If
        
            Return Me._whereClause
        End Get
    End Property
    
	''' <summary>
	''' Lazily created in the same way as Where and reset by FlushData.
	''' </summary>
	Public ReadOnly Property Aggregate As AggregateClause
        Get
            If Me._aggregateClause Is Nothing Then
                Me._aggregateClause = New AggregateClause(Me)
            End If
        
            Return Me._aggregateClause
        End Get
    End Property
    
  	Private _whereClause as WhereClause = nothing
  	Private _aggregateClause as AggregateClause = nothing
    #End Region	

  	#Region "Query Logic"		
		
	''' <summary>
	''' Builds the insert procedure call with all five columns. Id is then switched to an output
	''' parameter so the value the procedure returns can be copied back into the row's id column
	''' through its SourceColumn.
	''' </summary>
	Protected Overrides Function GetInsertCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_control10Insert]" 
		CreateParameters(cmd)
		' The lookup is by the name "@Id", because Parameters.Id would return a new instance that
		' is not in this collection.
		Dim p As SqlParameter = cmd.Parameters(_control10.Parameters.Id.ParameterName)
		p.Direction = ParameterDirection.Output

		Return (cmd)	
	End Function
	
	''' <summary>
	''' Sends every column, including Id, as an input parameter taken from the current row values.
	''' </summary>
	Protected Overrides Function GetUpdateCommand() As IDbCommand
		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_control10Update]" 
		CreateParameters(cmd)

		Return (cmd)	
	End Function	
	
	Protected Overrides Function GetDeleteCommand() As IDbCommand

		Dim cmd As SqlCommand = New SqlCommand
		cmd.CommandType = CommandType.StoredProcedure
		cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_control10Delete]" 
		
		Dim p As SqlParameter 
		p = cmd.Parameters.Add(_control10.Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		' Current row values are used, so an Id changed in memory before deletion is the one sent.
		p.SourceVersion = DataRowVersion.Current


		Return (cmd)
	  	  
	End Function	
	
	''' <summary>
	''' Shared by the insert and update commands. It adds the parameters in the order Mes, Ano,
	''' Version, Anomescomienzo, Id and binds each one to its column's current value, so edits made
	''' in memory are what get written.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
		Dim p As SqlParameter
		p = cmd.Parameters.Add(Parameters.Mes)
		p.SourceColumn = ColumnNames.Mes
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Ano)
		p.SourceColumn = ColumnNames.Ano
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Version)
		p.SourceColumn = ColumnNames.Version
		p.SourceVersion = DataRowVersion.Current

		p = cmd.Parameters.Add(Parameters.Anomescomienzo)
		p.SourceColumn = ColumnNames.Anomescomienzo
		p.SourceVersion = DataRowVersion.Current

		' Id is added last; GetInsertCommand finds it afterwards by name to change its direction.
		p = cmd.Parameters.Add(Parameters.Id)
		p.SourceColumn = ColumnNames.Id
		p.SourceVersion = DataRowVersion.Current

	End Sub	
	
	#End Region	

End Class
