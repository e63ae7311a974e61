' Maps the TPVAsignadas table, whose key combines Usuario and Terminal, onto a SqlClientEntity.
' Stored procedures load rows through LoadFromSql, typed and s_ string properties read and write
' the current row by ColumnNames constants, and insert, update and delete commands bind parameters
' to those columns for the base class to run. Where and Aggregate are created lazily per entity,
' add their parameters to the entity's Query, and are discarded by FlushData so later use builds
' new ones.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads
Imports Microsoft.VisualBasic
Imports System.Linq

Partial Public MustInherit Class _TPVAsignadas
    Inherits SqlClientEntity

    Public Sub New() 
        ' Both dynamic queries and row mapping use the TPVAsignadas name.
        Me.QuerySource = "TPVAsignadas"
        Me.MappingName = "TPVAsignadas"
    End Sub

	'=================================================================
	'  	Public Overrides Sub AddNew()
	'	Generated 06/07/2010 11:06:08
	'=================================================================
	'	
	'=================================================================
	Public Overrides Sub AddNew()
		MyBase.AddNew()
				
	End Sub
	
	Public Overrides Sub FlushData()
		' Dropping the cached clause objects means the next Where or Aggregate access starts from
		' new instances.
		Me._whereClause = nothing
		Me._aggregateClause = nothing		
		MyBase.FlushData()
	End Sub
	

		#Region "LoadAll"
		
		'
		'Generated from the following stored procedures
		'     "proc_TPVAsignadasLoadAll"
		'     "proc_TPVAsignadasLoadByPrimaryKey"
		' Loading by both Primary Key(s) and also by other columns mixed, 
		' i.e. (MULTI-PARAMS)
		' Getting a Collection back, great for databinding or abstraction
		'
		Public Function LoadAll() As Boolean

			' No parameters are sent, so the procedure alone decides which rows come back.
			Dim parameters As ListDictionary = Nothing
			

			Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TPVAsignadasLoadAll]", parameters)

		End Function

		#End Region

		#Region "LoadByPrimaryKey"

		'
		'Generated from the following stored procedures
		'     "proc_TPVAsignadasLoadAll"
		'     "proc_TPVAsignadasLoadByPrimaryKey"
		' Loading by Primary Key(s)
		' (Single hit to Sql Server except when part of a transaction)
		' Getting a Single Record back, cool for unique results
		'
		Public Overridable Function LoadByPrimaryKey(Byval Usuario As String, Byval Terminal As String) As Boolean

			' Both key parts are required: Usuario goes as NVarChar(256) @Usuario and Terminal as
			' VarChar(3) @Terminal, added in that order.
			Dim parameters As ListDictionary = New ListDictionary()
			parameters.Add(_TPVAsignadas.Parameters.Usuario, Usuario)
			parameters.Add(_TPVAsignadas.Parameters.Terminal, Terminal)

			Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TPVAsignadasLoadByPrimaryKey]", parameters)

		End Function

		#End Region

	Public ReadOnly Property Where() As WhereClause
		Get
			If _whereClause Is Nothing Then
				_whereClause = New WhereClause(Me)
			End If

			Return _whereClause
		End Get
	End Property

	Private _whereClause As WhereClause = Nothing

	Public ReadOnly Property Aggregate() As AggregateClause
		Get
			If _aggregateClause Is Nothing Then
				_aggregateClause = New AggregateClause(Me)
			End If

			Return _aggregateClause
		End Get
	End Property

	Private _aggregateClause As AggregateClause = Nothing
	
	#Region "Fields"
		#Region "Parameters"
		''' <summary>
		''' A new SqlParameter is returned on each read, since one parameter object can belong to
		''' only one command's collection.
		''' </summary>
		Protected class Parameters
		
			Public Shared ReadOnly Property Usuario As SqlParameter
				Get
					' NVarChar keeps Unicode user names up to 256 characters; Terminal is limited
					' to 3 non-Unicode characters.
					Return New SqlParameter("@Usuario", SqlDbType.NVarChar, 256)
				End Get
			End Property

			Public Shared ReadOnly Property Terminal As SqlParameter
				Get
					Return New SqlParameter("@Terminal", SqlDbType.VarChar, 3)
				End Get
			End Property

		End Class
		#End Region	

		#Region "ColumnNames"

		Public class ColumnNames
			Public Const Usuario As String = "Usuario"
			Public Const Terminal As String = "Terminal"

			''' <summary>
			''' The shared lookup is filled on the first call only; names are identical in both
			''' maps, and a name not in the table returns Nothing.
			''' </summary>
			Shared Public Function ToPropertyName(ByVal columnName As String) As String

				If ht Is Nothing Then
					
					ht = new Hashtable
					
					ht(Usuario) = _TPVAsignadas.PropertyNames.Usuario
					ht(Terminal) = _TPVAsignadas.PropertyNames.Terminal

				End If
				
				Return CType(ht(columnName),String)

			End Function
			
			Shared Private ht as Hashtable = Nothing			
		End Class
		
		#End Region	

		#Region "PropertyNames"

		Public class PropertyNames
			Public Const Usuario As String = "Usuario"
			Public Const Terminal As String = "Terminal"

			''' <summary>
			''' Reverse lookup with its own lazily built shared table; unmatched input returns
			''' Nothing.
			''' </summary>
			Shared Public Function ToColumnName(ByVal propertyName As String) As String

				If ht Is Nothing Then
					
					ht = new Hashtable
					
					ht(Usuario) = _TPVAsignadas.ColumnNames.Usuario
					ht(Terminal) = _TPVAsignadas.ColumnNames.Terminal

				End If
				
				Return CType(ht(propertyName),String)

			End Function
			
			Shared Private ht as Hashtable = Nothing		
		End Class
		
		#End Region	
		
		#Region "StringPropertyNames"

		Public class StringPropertyNames
			Public Const Usuario As String = "s_Usuario"
			Public Const Terminal As String = "s_Terminal"

		End class
		#End Region		
	
		#Region "Properties" 
			''' <summary>
			''' Typed accessors go straight to the base class's string getters and setters for the
			''' current row.
			''' </summary>
			Public Overridable Property Usuario As String
				Get
					Return MyBase.GetString(ColumnNames.Usuario)
				End Get
				Set(ByVal Value As String)
					MyBase.SetString(ColumnNames.Usuario, Value)
				End Set
			End Property

			Public Overridable Property Terminal As String
				Get
					Return MyBase.GetString(ColumnNames.Terminal)
				End Get
				Set(ByVal Value As String)
					MyBase.SetString(ColumnNames.Terminal, Value)
				End Set
			End Property


		#End Region  

		#Region "String Properties" 

			''' <summary>
			''' A NULL Usuario reads as String.Empty instead of being passed to GetStringAsString.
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
					' Because VB's = counts Nothing equal to String.Empty, assigning either one
					' stores NULL in Usuario, not an empty string.
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Usuario)
					Else
						' Non-empty text is passed through SetStringAsString and the result
						' written via the typed Usuario setter.
						Me.Usuario = MyBase.SetStringAsString(ColumnNames.Usuario, value)
					End If
				End Set
			End Property

			Public Overridable Property s_Terminal As String
				Get
					If Me.IsColumnNull(ColumnNames.Terminal) Then
						Return String.Empty
					Else
						Return MyBase.GetStringAsString(ColumnNames.Terminal)
					End If
				End Get
				Set(ByVal Value As String)
					' Same rule as s_Usuario: Nothing or "" sets Terminal to NULL.
					If String.Empty = value Then
						Me.SetColumnNull(ColumnNames.Terminal)
					Else
						Me.Terminal = MyBase.SetStringAsString(ColumnNames.Terminal, value)
					End If
				End Set
			End Property


		#End Region  	

	#End Region		
	
	#Region "Where Clause"
    ''' <summary>
    ''' Keeps the entity so the column conditions it hands out are registered on that entity's
    ''' Query.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub
        
        Public ReadOnly Property TearOff As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

        Private _tearOff As TearOffWhereParameter

        ''' <summary>
        ''' Every read of a property here creates and registers another WhereParameter; reading
        ''' Terminal twice adds two Terminal conditions.
        ''' </summary>
        Public Class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
		
	
            Public ReadOnly Property Usuario() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Usuario, Parameters.Usuario)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

			
            Public ReadOnly Property Terminal() As WhereParameter
                Get
                    Dim where As WhereParameter = New WhereParameter(ColumnNames.Terminal, Parameters.Terminal)
                    Me._clause._entity.Query.AddWhereParemeter(where)
                    Return where
                End Get
            End Property

			
			Private _clause as WhereClause
        End Class
	

		''' <summary>
		''' The first read registers one parameter through TearOff; later reads return that object
		''' until WhereClauseReset.
		''' </summary>
		Public ReadOnly Property Usuario() As WhereParameter 
			Get
				If _Usuario_W Is Nothing Then
					_Usuario_W = TearOff.Usuario
				End If
				Return _Usuario_W
			End Get
		End Property

		Public ReadOnly Property Terminal() As WhereParameter 
			Get
				If _Terminal_W Is Nothing Then
					_Terminal_W = TearOff.Terminal
				End If
				Return _Terminal_W
			End Get
		End Property

		Private _Usuario_W As WhereParameter = Nothing
		Private _Terminal_W As WhereParameter = Nothing

		''' <summary>
		''' Clears both caches and flushes the Query's where parameters together, so old conditions
		''' do not stay in the query.
		''' </summary>
		Public Sub WhereClauseReset()
		
		_Usuario_W = Nothing
		_Terminal_W = Nothing
			Me._entity.Query.FlushWhereParameters()
		
		End Sub
	
		Private _entity As BusinessEntity
    End Class

    ''' <summary>
    ''' Aggregate counterpart of WhereClause, registering AggregateParameter objects for Usuario and
    ''' Terminal.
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

        Private _tearOff As TearOffAggregateParameter

        Public Class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub
		
	
            Public ReadOnly Property Usuario() As AggregateParameter
                Get
                    ' A fresh AggregateParameter is added to the Query on each read, despite the
                    ' local's name.
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Usuario, Parameters.Usuario)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

			
            Public ReadOnly Property Terminal() As AggregateParameter
                Get
                    Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Terminal, Parameters.Terminal)
                    Me._clause._entity.Query.AddAggregateParameter(where)
                    Return where
                End Get
            End Property

			
			Private _clause as AggregateClause
        End Class
	

		''' <summary>
		''' Cached so repeated reads register the Usuario aggregate only once per reset.
		''' </summary>
		Public ReadOnly Property Usuario() As AggregateParameter 
			Get
				If _Usuario_W Is Nothing Then
					_Usuario_W = TearOff.Usuario
				End If
				Return _Usuario_W
			End Get
		End Property

		Public ReadOnly Property Terminal() As AggregateParameter 
			Get
				If _Terminal_W Is Nothing Then
					_Terminal_W = TearOff.Terminal
				End If
				Return _Terminal_W
			End Get
		End Property

		Private _Usuario_W As AggregateParameter = Nothing
		Private _Terminal_W As AggregateParameter = Nothing

		''' <summary>
		''' Resets the cached aggregates and flushes them from the Query before a new aggregate is
		''' built.
		''' </summary>
		Public Sub AggregateClauseReset()
		
		_Usuario_W = Nothing
		_Terminal_W = Nothing
			Me._entity.Query.FlushAggregateParameters()
		
		End Sub
	
		Private _entity As BusinessEntity

    End Class
	#End Region	

	#Region "Commands"

		#Region "Insert Command"
		Protected Overrides Function GetInsertCommand() as IDbCommand
			
			Dim cmd As SqlCommand = New SqlCommand
			cmd.CommandType = CommandType.StoredProcedure
			' Insert and update share CreateParameters, so both procedures get @Usuario and
			' @Terminal from the row's current values.
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TPVAsignadasInsert]"
				
			CreateParameters(cmd)	
						
			Return cmd	
										
		End Function
		#End Region
		
		#Region "Update Command"
		Protected Overrides Function GetUpdateCommand() as IDbCommand

			Dim cmd As SqlCommand = New SqlCommand
			cmd.CommandType = CommandType.StoredProcedure
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TPVAsignadasUpdate]"
			
    		CreateParameters(cmd)
    		
    		Return Cmd
    							
		End Function
		#End Region	
		
		#Region "Delete Command"
		Protected Overrides Function GetDeleteCommand() as IDbCommand

			Dim cmd As SqlCommand = New SqlCommand
			cmd.CommandType = CommandType.StoredProcedure
			' Delete sends both key columns, because a row is identified by the Usuario and
			' Terminal pair.
			cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TPVAsignadasDelete]"

			Dim p As SqlParameter
			p = cmd.Parameters.Add(Parameters.Usuario)
			p.SourceColumn = ColumnNames.Usuario 
			' Current version takes the values now in the row, so an edited key would be sent as
			' edited.
			p.SourceVersion = DataRowVersion.Current
			p = cmd.Parameters.Add(Parameters.Terminal)
			p.SourceColumn = ColumnNames.Terminal 
			p.SourceVersion = DataRowVersion.Current

			Return cmd
		
		End Function
		#End Region	
		
		#Region "Create Parameters"
        ''' <summary>
        ''' SourceColumn ties each parameter to its DataTable column, so running the command for a
        ''' row fills the parameters from that row.
        ''' </summary>
        Private Sub CreateParameters(ByVal cmd As SqlCommand)
			Dim p As SqlParameter
			p = cmd.Parameters.Add(Parameters.Usuario)
			p.SourceColumn = ColumnNames.Usuario 
			p.SourceVersion = DataRowVersion.Current
			p = cmd.Parameters.Add(Parameters.Terminal)
			p.SourceColumn = ColumnNames.Terminal 
			p.SourceVersion = DataRowVersion.Current
			

		End Sub	
		#End Region	
	
	#End Region	

End Class
