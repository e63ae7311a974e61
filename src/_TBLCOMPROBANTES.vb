' Maps the TBLCOMPROBANTES table, keyed by the string CODIGO, onto a dOOdads SqlClientEntity. Its
' three VarChar columns are read through typed properties, and also through s_ properties that
' treat an empty string as a database null. Rows are loaded with LoadAll or LoadByPrimaryKey,
' which call stored procedures named with the SchemaStoredProcedure prefix. The base class saves
' changes with the commands built by GetInsertCommand, GetUpdateCommand and GetDeleteCommand.
' Filters and aggregates are built through the lazily created Where and Aggregate objects, whose
' column properties register parameters on the entity's Query when first read; the reset methods
' and FlushData undo that state.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

Public MustInherit Class _TBLCOMPROBANTES
    Inherits SqlClientEntity

    Public Sub New()
        Me.QuerySource = "TBLCOMPROBANTES"
        Me.MappingName = "TBLCOMPROBANTES"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Built on first read and kept until FlushData drops it, so every condition added while
    ''' building one query goes through the same WhereClause and its cached column parameters.
    ''' </summary>
    Public ReadOnly Property Where() As WhereClause
        Get
            If _whereClause Is Nothing Then
                _whereClause = New WhereClause(Me)
            End If
            Return _whereClause
        End Get
    End Property

    ''' <summary>
    ''' Follows the same lazy pattern as Where and is also dropped by FlushData, so aggregate
    ''' parameters cached for one query are not carried into the next.
    ''' </summary>
    Public ReadOnly Property Aggregate() As AggregateClause
        Get
            If _aggregateClause Is Nothing Then
                _aggregateClause = New AggregateClause(Me)
            End If
            Return _aggregateClause
        End Get
    End Property

    Private _whereClause As WhereClause = Nothing

    Private _aggregateClause As AggregateClause = Nothing
#End Region

#Region "WhereClause Class"

    ''' <summary>
    ''' Each column property below caches one WhereParameter and adds it to the entity's Query only
    ''' on its first read. The TearOff properties instead create and register a new parameter on
    ''' every read.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' One TearOffWhereParameter is created per clause and reused; it holds no per-column
        ''' state, so sharing it is harmless.
        ''' </summary>
        Public ReadOnly Property TearOff() As TearOffWhereParameter
            Get
                If _tearOff Is Nothing Then
                    _tearOff = new TearOffWhereParameter(Me)
                End If

                Return _tearOff
            End Get
        End Property

#Region "TearOff's"
        ''' <summary>
        ''' Every property read here builds a fresh parameter and adds it to the Query. Reading
        ''' CODIGO twice therefore puts two separate conditions on that column, whereas the cached
        ''' WhereClause.CODIGO adds only one.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
        Public ReadOnly Property CODIGO() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.CODIGO, Parameters.CODIGO, WhereParameter.Operand.Equal)
                ' The parameter is registered inside the getter, so merely reading this property
                ' changes the query that will be run.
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

        Public ReadOnly Property IDENTIFICADOR() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.IDENTIFICADOR, Parameters.IDENTIFICADOR, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property


            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read takes a parameter from TearOff, which also adds it to the Query. Later
        ''' reads return that same object without adding it again, until WhereClauseReset clears the
        ''' cache.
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

        Public ReadOnly Property IDENTIFICADOR() As WhereParameter 
            Get
                If _IDENTIFICADOR_W Is Nothing Then
                    _IDENTIFICADOR_W = TearOff.IDENTIFICADOR
                End If
                Return _IDENTIFICADOR_W
            End Get
        End Property

        Private _CODIGO_W As WhereParameter = Nothing
        Private _NOMBRE_W As WhereParameter = Nothing
        Private _IDENTIFICADOR_W As WhereParameter = Nothing

        ''' <summary>
        ''' The cached fields must be cleared together with the Query's where parameters. If only
        ''' the Query were flushed, the next read of CODIGO would return a cached parameter that is
        ''' no longer in the query, so it would filter nothing.
        ''' </summary>
        Public Sub WhereClauseReset()

        _CODIGO_W = Nothing
        _NOMBRE_W = Nothing
        _IDENTIFICADOR_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
    
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
    End Class
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates. The column properties cache one AggregateParameter each,
    ''' and the parameters are handed to the Query through AddAggregateParameter.
    ''' </summary>
    Public class AggregateClause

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

#Region "AggregateParameter TearOff's"
        Public class TearOffAggregateParameter

            Public Sub New(ByVal clause As AggregateClause)
                Me._clause = clause
            End Sub

        ''' <summary>
        ''' A new AggregateParameter is made and registered on every read, so repeated reads add
        ''' repeated aggregate entries for CODIGO.
        ''' </summary>
        Public ReadOnly Property CODIGO() As AggregateParameter
            Get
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

        Public ReadOnly Property IDENTIFICADOR() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.IDENTIFICADOR, Parameters.IDENTIFICADOR)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


            Private _clause as AggregateClause
        End Class
#End Region

        ''' <summary>
        ''' The first read registers a parameter through TearOff. Later reads reuse it until
        ''' AggregateClauseReset clears the field.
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

        Public ReadOnly Property IDENTIFICADOR() As AggregateParameter
            Get
                If _IDENTIFICADOR_W Is Nothing Then
                    _IDENTIFICADOR_W = TearOff.IDENTIFICADOR
                End If
                Return _IDENTIFICADOR_W
            End Get
        End Property


        Private _CODIGO_W As AggregateParameter = Nothing
        Private _NOMBRE_W As AggregateParameter = Nothing
        Private _IDENTIFICADOR_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cached parameters and the Query's aggregate list together, for the same
        ''' reason as WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _CODIGO_W = Nothing
        _NOMBRE_W = Nothing
        _IDENTIFICADOR_W = Nothing
            Me._entity.Query.FlushAggregateParameters()

        End Sub
    
        Private _entity As BusinessEntity
        Private _tearOff As TearOffAggregateParameter
    End Class	

#End Region	

    Public Overrides Sub AddNew()
        MyBase.AddNew()
    End Sub
	
    ''' <summary>
    ''' Dropping both clause objects means the next read of Where or Aggregate builds new ones with
    ''' empty caches, so no parameter cached before the flush is handed out afterwards.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing
        MyBase.FlushData()
    End Sub
		
    Public Function LoadAll() As Boolean
    	
        ' A Nothing parameter list makes LoadFromSql run the procedure with no arguments; the
        ' Boolean result comes straight from LoadFromSql.
        Dim parameters As ListDictionary = Nothing

        ' The brackets wrap the SchemaStoredProcedure prefix and the procedure name together as
        ' one string.
        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCOMPROBANTESLoadAll]", parameters, CommandType.StoredProcedure)
    
    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal CODIGO As String) As Boolean

        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_TBLCOMPROBANTES.Parameters.CODIGO, CODIGO)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TBLCOMPROBANTESLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function


	#Region "Parameters"
	''' <summary>
	''' Every property returns a new SqlParameter on each read, because one SqlParameter object can
	''' belong to only one parameter collection. This way LoadByPrimaryKey, the where and aggregate
	''' parameters and each save command all get their own instance.
	''' </summary>
	Protected class Parameters 
		
		''' <summary>
		''' The declared sizes are 3, 30 and 20 characters for CODIGO, NOMBRE and IDENTIFICADOR.
		''' </summary>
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
		
		Public Shared ReadOnly Property IDENTIFICADOR As SqlParameter
            Get
                Return New SqlParameter("@IDENTIFICADOR", SqlDbType.VarChar, 20)
            End Get
        End Property

    End Class
	#End Region	

	#Region "ColumnNames"
    ''' <summary>
    ''' Database column names used for the row lookups, the query parameters and the SourceColumn
    ''' mappings of the save commands.
    ''' </summary>
    Public class ColumnNames
		
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const IDENTIFICADOR As String = "IDENTIFICADOR"

        ''' <summary>
        ''' The shared table is filled on the first call and reused afterwards. Column and property
        ''' names are identical here, so ToPropertyName("NOMBRE") returns "NOMBRE". The Hashtable
        ''' compares keys case-sensitively, so "nombre" or any other unknown name finds no entry and
        ''' the function returns Nothing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
                
                ht = new Hashtable
				ht(CODIGO) = _TBLCOMPROBANTES.PropertyNames.CODIGO
				ht(NOMBRE) = _TBLCOMPROBANTES.PropertyNames.NOMBRE
				ht(IDENTIFICADOR) = _TBLCOMPROBANTES.PropertyNames.IDENTIFICADOR

            End If
            
            Return CType(ht(columnName), String)
            
        End Function
        
        Shared Private ht As Hashtable = Nothing        
        
    End Class
	#End Region	
	
	#Region "PropertyNames"
    Public class PropertyNames
		
        Public Const CODIGO As String = "CODIGO"
        Public Const NOMBRE As String = "NOMBRE"
        Public Const IDENTIFICADOR As String = "IDENTIFICADOR"

        ''' <summary>
        ''' Inverse of ColumnNames.ToPropertyName, with the same lazy table; an unknown property
        ''' name returns Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then
                
                ht = new Hashtable
				ht(CODIGO) = _TBLCOMPROBANTES.ColumnNames.CODIGO
				ht(NOMBRE) = _TBLCOMPROBANTES.ColumnNames.NOMBRE
				ht(IDENTIFICADOR) = _TBLCOMPROBANTES.ColumnNames.IDENTIFICADOR

            End If
            
            Return CType(ht(propertyName), String)
            
        End Function
        
        Shared Private ht As Hashtable = Nothing        
        
    End Class
	#End Region	
	
	#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ string properties below, for code that refers to those properties by name.
    ''' </summary>
    Public class StringPropertyNames
		
        Public Const CODIGO As String = "s_CODIGO"
        Public Const NOMBRE As String = "s_NOMBRE"
        Public Const IDENTIFICADOR As String = "s_IDENTIFICADOR"

    End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' The typed accessors read and write the row's column through the base class, keyed by the
		''' column name.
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

		Public Overridable Property IDENTIFICADOR As String
			Get
				Return MyBase.GetString(ColumnNames.IDENTIFICADOR)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.IDENTIFICADOR, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' A null column reads as an empty string rather than Nothing.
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
				' VB's = treats Nothing as equal to an empty string, so assigning either one sets
				' the column to null. Any other text goes through SetStringAsString, and the
				' result is written through the typed CODIGO property.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.CODIGO)
				Else
					Me.CODIGO = MyBase.SetStringAsString(ColumnNames.CODIGO, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_NOMBRE As String
			Get
				If Me.IsColumnNull(ColumnNames.NOMBRE) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.NOMBRE)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.NOMBRE)
				Else
					Me.NOMBRE = MyBase.SetStringAsString(ColumnNames.NOMBRE, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_IDENTIFICADOR As String
			Get
				If Me.IsColumnNull(ColumnNames.IDENTIFICADOR) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.IDENTIFICADOR)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.IDENTIFICADOR)
				Else
					Me.IDENTIFICADOR = MyBase.SetStringAsString(ColumnNames.IDENTIFICADOR, Value)
				End If
			End Set
		End Property


	#End Region  	
    
    ''' <summary>
    ''' CODIGO goes in as an ordinary input, so the key value comes from the row being saved and
    ''' nothing is read back into it.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand    
    
        Dim cmd As SqlCommand = new SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOMPROBANTESInsert]" 
        
        CreateParameters(cmd) 
            
        Return cmd
       
    End Function
	
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        
        Dim cmd As SqlCommand = new SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOMPROBANTESUpdate]" 
        
        CreateParameters(cmd)
        
        Return cmd
        
    End Function	
	
    ''' <summary>
    ''' Only the key is sent, taken from the row's Current version.
    ''' </summary>
    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = new SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TBLCOMPROBANTESDelete]" 
        
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        p.SourceVersion = DataRowVersion.Current

        Return cmd
        
    End Function	
	
	''' <summary>
	''' Insert and Update share this one list of all three columns. SourceColumn ties each parameter
	''' to a DataRow column, so the values come from the row being saved rather than being set here.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.CODIGO)
        p.SourceColumn = ColumnNames.CODIGO
        ' DataRowVersion.Current sends the value as it stands in memory. If CODIGO was changed
        ' after loading, Update and Delete pass the new code, not the one the row was loaded with.
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.NOMBRE)
        p.SourceColumn = ColumnNames.NOMBRE
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.IDENTIFICADOR)
        p.SourceColumn = ColumnNames.IDENTIFICADOR
        p.SourceVersion = DataRowVersion.Current

    End Sub
	
End Class
