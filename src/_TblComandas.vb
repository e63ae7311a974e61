' Maps the TblComandas table, keyed by an integer Id, onto a dOOdads SqlClientEntity with two
' VarChar(4000) text columns, Impresora and FormatoImpresion. Rows are loaded with LoadAll or
' LoadByPrimaryKey through stored procedures named with the SchemaStoredProcedure prefix. The base
' class saves changes with the commands from GetInsertCommand, GetUpdateCommand and
' GetDeleteCommand, and only the insert returns Id through an output parameter. Filters and
' aggregates are built through the lazily created Where and Aggregate objects, whose column
' properties register parameters on the entity's Query when first read; the reset methods and
' FlushData undo that state. The key column is spelled id while its property is Id.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Collections
Imports System.Collections.Specialized

Imports MyGeneration.dOOdads

Public MustInherit Class _TblComandas
    Inherits SqlClientEntity

    Public Sub New()
        Me.QuerySource = "TblComandas"
        Me.MappingName = "TblComandas"
    End Sub

#Region "Where Clause"
    ''' <summary>
    ''' Created on first read and kept until FlushData drops it, so all conditions for one query
    ''' accumulate on the same WhereClause and its cached parameters.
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
    ''' Built lazily like Where and also dropped by FlushData.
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
    ''' Each column property caches one WhereParameter and adds it to the entity's Query only on its
    ''' first read. The TearOff properties build and register a new parameter on every read.
    ''' </summary>
    Public Class WhereClause

        Public Sub New(ByVal entity As BusinessEntity)
            Me._entity = entity
        End Sub

        ''' <summary>
        ''' Created once per clause and reused; the tear-off holds no per-column state of its own.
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
        ''' Each read yields a new parameter that is already added to the Query. Reading Impresora
        ''' twice therefore places two conditions on that column, which the cached
        ''' WhereClause.Impresora never does.
        ''' </summary>
        Public class TearOffWhereParameter

            Public Sub New(ByVal clause As WhereClause)
                Me._clause = clause
            End Sub
	
        Public ReadOnly Property Id() As WhereParameter
            Get
                ' The parameter is named after the column id, not the property Id, and starts with
                ' the Equal operand.
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Id, Parameters.Id, WhereParameter.Operand.Equal)
                ' Registration happens in the getter, so merely reading the property alters the
                ' pending query.
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Impresora() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.Impresora, Parameters.Impresora, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property FormatoImpresion() As WhereParameter
            Get
                Dim where As WhereParameter = New WhereParameter(ColumnNames.FormatoImpresion, Parameters.FormatoImpresion, WhereParameter.Operand.Equal)
                Me._clause._entity.Query.AddWhereParemeter(where)
                Return where
            End Get
        End Property


            Private _clause as WhereClause
        End Class
#End Region	

        ''' <summary>
        ''' The first read obtains and registers a parameter through TearOff. Later reads return
        ''' that same object without adding it again, until WhereClauseReset clears the cache.
        ''' </summary>
        Public ReadOnly Property Id() As WhereParameter 
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        Public ReadOnly Property Impresora() As WhereParameter 
            Get
                If _Impresora_W Is Nothing Then
                    _Impresora_W = TearOff.Impresora
                End If
                Return _Impresora_W
            End Get
        End Property

        Public ReadOnly Property FormatoImpresion() As WhereParameter 
            Get
                If _FormatoImpresion_W Is Nothing Then
                    _FormatoImpresion_W = TearOff.FormatoImpresion
                End If
                Return _FormatoImpresion_W
            End Get
        End Property

        Private _Id_W As WhereParameter = Nothing
        Private _Impresora_W As WhereParameter = Nothing
        Private _FormatoImpresion_W As WhereParameter = Nothing

        ''' <summary>
        ''' The cache and the Query's where list must be cleared together. Flushing only the Query
        ''' would leave a cached parameter that the next read of Id returns even though it no longer
        ''' filters anything.
        ''' </summary>
        Public Sub WhereClauseReset()

        _Id_W = Nothing
        _Impresora_W = Nothing
        _FormatoImpresion_W = Nothing
            Me._entity.Query.FlushWhereParameters()

        End Sub
    
        Private _entity As BusinessEntity
        Private _tearOff As TearOffWhereParameter
    End Class
#End Region	

#Region "Aggregate Clause"
    ''' <summary>
    ''' Mirrors WhereClause for aggregates. It caches one AggregateParameter per column and hands
    ''' each to the Query through AddAggregateParameter.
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
        ''' A new aggregate parameter is created and registered on every read of this property.
        ''' </summary>
        Public ReadOnly Property Id() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Id, Parameters.Id)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property Impresora() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.Impresora, Parameters.Impresora)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property

        Public ReadOnly Property FormatoImpresion() As AggregateParameter
            Get
                Dim where As AggregateParameter = New AggregateParameter(ColumnNames.FormatoImpresion, Parameters.FormatoImpresion)
                Me._clause._entity.Query.AddAggregateParameter(where)
                Return where
            End Get
        End Property


            Private _clause as AggregateClause
        End Class
#End Region

        ''' <summary>
        ''' The first read registers through TearOff; later reads reuse the cached parameter until
        ''' AggregateClauseReset.
        ''' </summary>
        Public ReadOnly Property Id() As AggregateParameter
            Get
                If _Id_W Is Nothing Then
                    _Id_W = TearOff.Id
                End If
                Return _Id_W
            End Get
        End Property

        Public ReadOnly Property Impresora() As AggregateParameter
            Get
                If _Impresora_W Is Nothing Then
                    _Impresora_W = TearOff.Impresora
                End If
                Return _Impresora_W
            End Get
        End Property

        Public ReadOnly Property FormatoImpresion() As AggregateParameter
            Get
                If _FormatoImpresion_W Is Nothing Then
                    _FormatoImpresion_W = TearOff.FormatoImpresion
                End If
                Return _FormatoImpresion_W
            End Get
        End Property


        Private _Id_W As AggregateParameter = Nothing
        Private _Impresora_W As AggregateParameter = Nothing
        Private _FormatoImpresion_W As AggregateParameter = Nothing

        ''' <summary>
        ''' Clears the cached aggregate parameters together with the Query's aggregate list, for the
        ''' same reason as WhereClauseReset.
        ''' </summary>
        Public Sub AggregateClauseReset()

        _Id_W = Nothing
        _Impresora_W = Nothing
        _FormatoImpresion_W = Nothing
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
    ''' With both clause objects dropped, the next Where or Aggregate read starts over with empty
    ''' caches, so no parameter cached before the flush is reused.
    ''' </summary>
    Public Overrides Sub FlushData()
        Me._whereClause = nothing
        Me._aggregateClause = nothing
        MyBase.FlushData()
    End Sub
		
    Public Function LoadAll() As Boolean
    	
        ' Nothing as the parameter list runs the LoadAll procedure with no arguments; the Boolean
        ' result is whatever LoadFromSql returns.
        Dim parameters As ListDictionary = Nothing

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TblComandasLoadAll]", parameters, CommandType.StoredProcedure)
    
    End Function

    Public Overridable Function LoadByPrimaryKey(ByVal Id As Integer) As Boolean

        ' The Integer key is stored in the dictionary against a fresh @Id parameter from
        ' Parameters.
        Dim parameters As ListDictionary = New ListDictionary()
        parameters.Add(_TblComandas.Parameters.Id, Id)

        Return MyBase.LoadFromSql("[" + Me.SchemaStoredProcedure + "proc_TblComandasLoadByPrimaryKey]", parameters, CommandType.StoredProcedure)

    End Function


	#Region "Parameters"
	''' <summary>
	''' Each property returns a new SqlParameter on each read, since one SqlParameter can sit in
	''' only one parameter collection. Commands, where parameters and LoadByPrimaryKey each get
	''' their own instance.
	''' </summary>
	Protected class Parameters 
		
		Public Shared ReadOnly Property Id As SqlParameter
            Get
                ' The size 0 goes with Int, a fixed-length type whose size SqlClient takes from
                ' the type itself.
                Return New SqlParameter("@Id", SqlDbType.Int, 0)
            End Get
        End Property
		
		Public Shared ReadOnly Property Impresora As SqlParameter
            Get
                ' With size 4000 declared, SqlClient cuts longer input strings to 4000 characters
                ' before sending them.
                Return New SqlParameter("@Impresora", SqlDbType.VarChar, 4000)
            End Get
        End Property
		
		Public Shared ReadOnly Property FormatoImpresion As SqlParameter
            Get
                Return New SqlParameter("@FormatoImpresion", SqlDbType.VarChar, 4000)
            End Get
        End Property

    End Class
	#End Region	

	#Region "ColumnNames"
    Public class ColumnNames
		
        ''' <summary>
        ''' The column is lower-case id while PropertyNames.Id is Id. Hashtable keys compare
        ''' case-sensitively, so ToPropertyName("id") returns "Id", but ToPropertyName("Id") finds
        ''' no entry and returns Nothing.
        ''' </summary>
        Public Const Id As String = "id"
        Public Const Impresora As String = "Impresora"
        Public Const FormatoImpresion As String = "FormatoImpresion"

        ''' <summary>
        ''' The shared table is filled on the first call and reused; any name that is not one of the
        ''' three column constants returns Nothing.
        ''' </summary>
        Shared Public Function ToPropertyName(ByVal columnName As String) As String

            If ht Is Nothing Then
                
                ht = new Hashtable
				ht(Id) = _TblComandas.PropertyNames.Id
				ht(Impresora) = _TblComandas.PropertyNames.Impresora
				ht(FormatoImpresion) = _TblComandas.PropertyNames.FormatoImpresion

            End If
            
            Return CType(ht(columnName), String)
            
        End Function
        
        Shared Private ht As Hashtable = Nothing        
        
    End Class
	#End Region	
	
	#Region "PropertyNames"
    Public class PropertyNames
		
        Public Const Id As String = "Id"
        Public Const Impresora As String = "Impresora"
        Public Const FormatoImpresion As String = "FormatoImpresion"

        ''' <summary>
        ''' The inverse lookup, so ToColumnName("Id") returns "id" and ToColumnName("id") returns
        ''' Nothing.
        ''' </summary>
        Shared Public Function ToColumnName(ByVal propertyName As String) As String

            If ht Is Nothing Then
                
                ht = new Hashtable
				ht(Id) = _TblComandas.ColumnNames.Id
				ht(Impresora) = _TblComandas.ColumnNames.Impresora
				ht(FormatoImpresion) = _TblComandas.ColumnNames.FormatoImpresion

            End If
            
            Return CType(ht(propertyName), String)
            
        End Function
        
        Shared Private ht As Hashtable = Nothing        
        
    End Class
	#End Region	
	
	#Region "StringPropertyNames"
    ''' <summary>
    ''' Names of the s_ string properties, for code that addresses those properties by name.
    ''' </summary>
    Public class StringPropertyNames
		
        Public Const Id As String = "s_Id"
        Public Const Impresora As String = "s_Impresora"
        Public Const FormatoImpresion As String = "s_FormatoImpresion"

    End Class
	#End Region		
	
	#Region "Properties" 
		''' <summary>
		''' The typed accessors read and write the row's id column through the base class, keyed by
		''' ColumnNames.Id.
		''' </summary>
		Public Overridable Property Id As Integer
			Get
				Return MyBase.GetInteger(ColumnNames.Id)
			End Get
			Set(ByVal Value As Integer)
				MyBase.SetInteger(ColumnNames.Id, Value)
			End Set
		End Property

		Public Overridable Property Impresora As String
			Get
				Return MyBase.GetString(ColumnNames.Impresora)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.Impresora, Value)
			End Set
		End Property

		Public Overridable Property FormatoImpresion As String
			Get
				Return MyBase.GetString(ColumnNames.FormatoImpresion)
			End Get
			Set(ByVal Value As String)
				MyBase.SetString(ColumnNames.FormatoImpresion, Value)
			End Set
		End Property


	#End Region  
	
	#Region "String Properties" 

		''' <summary>
		''' A null Id reads as an empty string; otherwise the base class formats the integer as
		''' text.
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
				' VB's = counts Nothing as equal to an empty string, so both set id to null. Other
				' text goes through SetIntegerAsString, and its result is assigned through the
				' typed Id property.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Id)
				Else
					Me.Id = MyBase.SetIntegerAsString(ColumnNames.Id, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_Impresora As String
			Get
				If Me.IsColumnNull(ColumnNames.Impresora) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.Impresora)
				End If
			End Get
			Set(ByVal Value As String)
				' The same empty-to-null rule as s_Id, applied to the Impresora text column.
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.Impresora)
				Else
					Me.Impresora = MyBase.SetStringAsString(ColumnNames.Impresora, Value)
				End If
			End Set
		End Property

		Public Overridable Property s_FormatoImpresion As String
			Get
				If Me.IsColumnNull(ColumnNames.FormatoImpresion) Then
					Return String.Empty
				Else
					Return MyBase.GetStringAsString(ColumnNames.FormatoImpresion)
				End If
			End Get
			Set(ByVal Value As String)
				If String.Empty = value Then
					Me.SetColumnNull(ColumnNames.FormatoImpresion)
				Else
					Me.FormatoImpresion = MyBase.SetStringAsString(ColumnNames.FormatoImpresion, Value)
				End If
			End Set
		End Property


	#End Region  	
    
    ''' <summary>
    ''' Insert starts from the same three parameters as Update, then changes the direction of one of
    ''' them.
    ''' </summary>
    Protected Overrides Function GetInsertCommand() As IDbCommand    
    
        Dim cmd As SqlCommand = new SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TblComandasInsert]" 
        
        CreateParameters(cmd) 
            
        ' Parameters.Id builds a throwaway parameter only to supply the name @Id. The lookup
        ' returns the instance CreateParameters added, and that one becomes Output. The row's Id
        ' is therefore not sent, and @Id, mapped to the id column by SourceColumn, carries the
        ' procedure's value back.
        Dim p As SqlParameter = cmd.Parameters(Parameters.Id.ParameterName)
        p.Direction = ParameterDirection.Output
        
        Return cmd
       
    End Function
	
    Protected Overrides Function GetUpdateCommand() As IDbCommand
        
        Dim cmd As SqlCommand = new SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TblComandasUpdate]" 
        
        CreateParameters(cmd)
        
        Return cmd
        
    End Function	
	
    Protected Overrides Function GetDeleteCommand() As IDbCommand

        Dim cmd As SqlCommand = new SqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "[" + Me.SchemaStoredProcedure + "proc_TblComandasDelete]" 
        
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        p.SourceVersion = DataRowVersion.Current

        Return cmd
        
    End Function	
	
	''' <summary>
	''' Insert and Update share this parameter list. SourceColumn binds each parameter to a DataRow
	''' column, so the values are read from the row being saved rather than set here.
	''' </summary>
	Private Sub CreateParameters(ByVal cmd As SqlCommand)
	
        Dim p As SqlParameter
        p = cmd.Parameters.Add(Parameters.Id)
        p.SourceColumn = ColumnNames.Id
        ' DataRowVersion.Current uses the in-memory value, so an Id changed after loading is what
        ' Update and Delete send.
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.Impresora)
        p.SourceColumn = ColumnNames.Impresora
        p.SourceVersion = DataRowVersion.Current

        p = cmd.Parameters.Add(Parameters.FormatoImpresion)
        p.SourceColumn = ColumnNames.FormatoImpresion
        p.SourceVersion = DataRowVersion.Current

    End Sub
	
End Class
